''' <summary>
''' Holds one indexed entry with a numeric value and up to three text descriptors.
''' </summary>
Public Class clsDataItem

    Public Index As Integer
    Public Value As Double
    Public Descriptor As String
    Public Descriptor2 As String
    Public Descriptor3 As String

    ''' <summary>
    ''' Leaves Value at 0, so items built here carry text only.
    ''' </summary>
    Sub New(ByVal myIndex As Integer, ByVal myDescriptor As String, ByVal myDescriptor2 As String, ByVal myDescriptor3 As String)

        Me.Index = myIndex
        Me.Descriptor = myDescriptor
        Me.Descriptor2 = myDescriptor2
        Me.Descriptor3 = myDescriptor3

    End Sub

    ''' <summary>
    ''' Descriptor2 and Descriptor3 stay Nothing.
    ''' </summary>
    Sub New(ByVal myIndex As Integer, ByVal myDescriptor As String, ByVal myValue As Double)

        Me.Index = myIndex
        Me.Descriptor = myDescriptor
        Me.Value = myValue

    End Sub

End Class

''' <summary>
''' Holds a depth, up and down fields and data items; new instances start valid.
''' </summary>
Public Class clsNormDepth

    Public Depth As Double
    Public UpIndex As Integer
    Public DownIndex As Integer
    Public dUp As Double
    Public dDown As Double
    Public Valid As Boolean
    ''' <summary>
    ''' Each instance starts with its own empty list.
    ''' </summary>
    Public Values As New List(Of clsDataItem)

    Sub New(ByVal myDepth As Double)

        Me.Depth = myDepth
        Me.Valid = True

    End Sub


End Class

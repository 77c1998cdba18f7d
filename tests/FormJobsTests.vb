''' <summary>
''' One test a job, each driving frmDataSorter as the program builds it: buttons and fields are
''' found by name, as a user finds them on screen.
''' </summary>
Public Class FormJobsTests

    ' Lines joined with CRLF, "|" standing for a tab, with the trailing CRLF of a spreadsheet copy.
    Private Shared Function Table(ParamArray lines() As String) As String
        Return String.Join(vbCrLf, lines).Replace("|", vbTab) & vbCrLf
    End Function

    Private Shared Function Open(Optional ByVal settingsTab As Boolean = False) As frmDataSorter
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Dim f As New frmDataSorter
        f.Show()
        If settingsTab Then CType(Find(f, "TabControl1"), TabControl).SelectedIndex = 1
        Return f
    End Function

    Private Shared Function Find(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        CType(Find(f, name), Button).PerformClick()
    End Sub

    ' Clicks, and closes the message box that the click opens; False if none opened.
    Private Shared Function ClickPastMessage(ByVal f As Form, ByVal name As String) As Boolean
        Dim closed As Boolean = False
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each o As Form In Application.OpenForms
                                        If o IsNot f Then o.Close() : closed = True : Exit For
                                    Next
                                End Sub
        closer.Start()
        Click(f, name)
        closer.Dispose()
        Return closed
    End Function

    <Fact>
    Public Sub StartShowsTheWindowWithDefaultDepths()
        Using f = Open()
            Assert.Equal("ProfileDataNormalizer 1.4", f.Text)
            Assert.True(f.TopMost)
            Assert.Equal("ready ...", Find(f, "lblStatus").Text)
            Assert.NotEqual("", Find(f, "Label2").Text)
            Assert.StartsWith("0" & vbCrLf & "1" & vbCrLf, Find(f, "txtDepth").Text)
        End Using
    End Sub

    ' Typed depths end with LF alone under Mono; blank rows follow the data; Time is not numeric;
    ' 3.5 is the deepest sample; a depth that is not a number is refused.
    <Fact>
    Public Sub NormalizeInterpolatesNumericColumnsToTheDepths()
        Using f = Open()
            Find(f, "txtDepth").Text = "0" & vbLf & "1" & vbLf & "2.5" & vbLf & "3" & vbLf & "3.5" & vbLf & "5"
            Clipboard.SetText(Table("Depth|Temp|Cond|Time", "m|C|uS|hh:mm", "Dep|temp|LF|t",
                                    "0.5|20|100|10:00", "1.0|20|100|10:01", "2.0|18|110|10:02",
                                    "3.5|15|120|10:03", "|||", "|||"))
            Click(f, "cmdAnalyze")
            Assert.Equal("working...", Find(f, "lblStatus").Text)
            Assert.Equal(Table("Depth|Temp|Cond|", "|C|uS|", "|temp|LF|", "0|20|100|", "1|20|100|",
                               "2.5|17|113.333333333333|", "3|16|116.666666666667|", "3.5|15|120|", "5|"), Clipboard.GetText)
            Dim until As Date = Now.AddSeconds(5)
            While Find(f, "lblStatus").Text = "working..." AndAlso Now < until
                Application.DoEvents()
            End While
            Assert.Equal("ready...", Find(f, "lblStatus").Text)
            Clipboard.SetText("copied")
            Find(f, "txtDepth").Text = "1" & vbLf & "2x"
            Assert.True(ClickPastMessage(f, "cmdAnalyze"))
            Assert.Equal("copied", Clipboard.GetText)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheDepthList()
        Using f = Open(True)
            Click(f, "cmdClear")
            Assert.Equal("", Find(f, "txtDepth").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddWelnezoAppendsItsDepths()
        Using f = Open(True)
            Find(f, "txtDepth").Text = "0.5"
            Click(f, "cmdAddWELNEZO")
            Assert.Equal(String.Join(vbCrLf, "0.5", "0", "1", "2.5", "5", "7.5", "10", "12.5", "15", "20", "30", "40",
                                     "50", "60", "70", "80", "90", "100", "110", "120", "130", "135"), Find(f, "txtDepth").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddCustomAppendsMinToMaxByInterval()
        Using f = Open(True)
            Find(f, "txtDepth").Text = ""
            CType(Find(f, "NumMin"), NumericUpDown).Value = 2
            CType(Find(f, "NumMax"), NumericUpDown).Value = 4
            Dim interval = CType(Find(f, "NumInterval"), NumericUpDown)
            interval.Value = 0.5D
            Click(f, "Button1")
            Assert.Equal(Table("", "2", "2.5", "3", "3.5", "4"), Find(f, "txtDepth").Text)
            ' The interval does not step down to 0, where the step count would overflow.
            interval.Value = 0.1D
            interval.DownButton()
            Click(f, "Button1")
            Assert.EndsWith(vbCrLf & "3.9" & vbCrLf & "4" & vbCrLf, Find(f, "txtDepth").Text)
        End Using
    End Sub

End Class

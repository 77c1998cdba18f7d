''' <summary>
''' Reads a tab-separated table from the clipboard, interpolates every fully numeric column onto a
''' list of target depths and puts the result back on the clipboard as a tab-separated table. The
''' first three rows are headers, data start in the fourth, and one column headed "Depth" is the
''' reference. The target depths come from the txtDepth box, which the help, preset and range
''' buttons fill or clear. AnalyzeData does all the work in one pass: parse, validate, pick columns,
''' find bracketing rows, interpolate and format. Timer1 then resets the status label.
''' </summary>
Public Class frmDataSorter

    Private Sub cmdAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalyze.Click
        AnalyzeData()
    End Sub

    ''' <summary>
    ''' The steps depend on each other in order: the depth list and the Depth column are checked
    ''' before any work, and each later stage reads tmpVals, lastline and DepthCol.
    ''' </summary>
    Private Sub AnalyzeData()
        Dim cVal As String = Clipboard.GetText
        Dim tmpLine() As String = Split(cVal, vbCrLf)
        ' NoLines is the upper bound of the array, not the count, so tmpVals gets one row per
        ' split element.
        Dim NoLines As Integer = tmpLine.GetLength(0) - 1
        ' The column count comes from the header row alone, so each later row must have no more
        ' cells than the first.
        Dim tmpCol() As String = Split(tmpLine(0), vbTab)
        Dim NoColumns As Integer = tmpCol.GetLength(0) - 1
        Dim tmpVals(NoLines, NoColumns) As String

        Dim i, j As Integer

        ' The loop skips the last split element, which is empty when the copied text ends in a
        ' line break.
        For i = 0 To tmpLine.GetLength(0) - 2
            tmpCol = Split(tmpLine(i), vbTab)
            For j = 0 To tmpCol.GetLength(0) - 1
                tmpVals(i, j) = tmpCol(j)
            Next
        Next

        Dim lastline As Integer = NoLines
        Dim lastCol As Integer = NoColumns + 1

        ' The search for the first blank cell in the first column starts at row 4, so row 3 always
        ' counts as data. If no blank cell is found, lastline stays at NoLines.
        For i = 4 To tmpLine.GetLength(0) - 2
            If tmpVals(i, 0) = "" Or tmpVals(i, 0) = Nothing Then
                lastline = i
                Exit For
            End If
        Next

        ' Splitting on both CRLF and LF and dropping empty entries lets the blank lines left by
        ' the preset and range buttons pass harmlessly.
        Dim NormDepth() As String = txtDepth.Text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim iNormDepth(NormDepth.Length - 1) As Double
        For i = 0 To iNormDepth.Length - 1
            If Not IsNumeric(NormDepth(i)) Then
                MsgBox("the depths must be numbers, one a line: '" & NormDepth(i) & "' is not")
                Exit Sub
            End If
            ' The string is converted to Double implicitly, after IsNumeric has vetted it.
            iNormDepth(i) = NormDepth(i)
        Next


        Dim DepthColCount As Integer = 0
        Dim DepthCol As Integer
        For j = 0 To lastCol - 1
            If tmpVals(0, j) = "Depth" Then
                DepthColCount = DepthColCount + 1
                DepthCol = j
            End If
        Next
        ' Zero or several "Depth" headers would leave DepthCol unset or ambiguous, so both cases
        ' stop the analysis.
        If Not DepthColCount = 1 Then
            MsgBox("the inputdata must contain once and only once the term 'Depth' in the first line")
            Exit Sub
        End If

        lblStatus.Text = "working..."

        Dim liValues As New List(Of clsDataItem)
        Dim nonNumeric As Integer

        ' A column is kept only if it has a header other than "Depth" and every data row from 3 to
        ' lastline-1 is numeric. One text or time cell drops the whole column. The item keeps the
        ' column index and the three header cells for output.
        For j = 0 To lastCol - 1
            If tmpVals(0, j) <> "" And tmpVals(0, j) <> "Depth" Then
                nonNumeric = 0
                For i = 3 To lastline - 1
                    If Not IsNumeric(tmpVals(i, j)) Then
                        nonNumeric = nonNumeric + 1
                    End If
                Next
                If nonNumeric = 0 Then
                    liValues.Add(New clsDataItem(j, tmpVals(0, j), tmpVals(1, j), tmpVals(2, j)))
                End If
            End If
        Next

        Dim liNormDepths As New List(Of clsNormDepth)
        For i = 0 To iNormDepth.Length - 1
            liNormDepths.Add(New clsNormDepth(iNormDepth(i)))
        Next

        Dim cd As Double
        Dim cNormDepth As clsNormDepth
        Dim d, distance As Double

        Dim newValue As Double

        For Each cNormDepth In liNormDepths

            With cNormDepth
                ' The value 100 marks "no neighbour found yet". A sample more than 100 depth units
                ' from the target can never be chosen.
                .dUp = 100
                .dDown = 100
                .DownIndex = 4
                .UpIndex = 4
                'Get the intervall
                For i = 3 To lastline - 1
                    cd = System.Convert.ToDouble(tmpVals(i, DepthCol))
                    ' A deeper or equal sample counts as Down, so an exact match, the deepest
                    ' sample included, returns that row's value.
                    If cd >= .Depth Then
                        d = cd - .Depth
                        If d < .dDown Then
                            .dDown = d
                            .DownIndex = i
                        End If
                    Else
                        d = .Depth - cd
                        If d < .dUp Then
                            .dUp = d
                            .UpIndex = i
                        End If
                    End If
                Next
                ' If no sample lies at or below the depth, no values are added. The output row then
                ' holds only the depth.
                If Not .dDown = 100 Then
                    ' Worked example: target 2.5 with samples at 2.4 (Up) and 2.7 (Down) gives
                    ' distance -0.3 and d -0.1. The formula yields vUp + (vDown - vUp) / 3, which
                    ' is a linear blend. The signs cancel, so the result is the same whichever
                    ' direction the profile runs.
                    distance = System.Convert.ToDouble(tmpVals(.UpIndex, DepthCol)) - System.Convert.ToDouble(tmpVals(.DownIndex, DepthCol))
                    d = System.Convert.ToDouble(tmpVals(.UpIndex, DepthCol)) - .Depth
                    For Each itm As clsDataItem In liValues
                        ' With no shallower sample, the Down row's value is copied unchanged
                        ' instead of being interpolated.
                        If .dUp = 100 Then
                            newValue = System.Convert.ToDouble(tmpVals(cNormDepth.DownIndex, itm.Index))
                            .Values.Add(New clsDataItem(itm.Index, itm.Descriptor, newValue))
                        Else
                            newValue = ((System.Convert.ToDouble(tmpVals(cNormDepth.DownIndex, itm.Index)) - System.Convert.ToDouble(tmpVals(cNormDepth.UpIndex, itm.Index))) / distance * d) + System.Convert.ToDouble(tmpVals(cNormDepth.UpIndex, itm.Index))
                            .Values.Add(New clsDataItem(itm.Index, itm.Descriptor, newValue))
                        End If
                    Next
                Else
                    .Valid = False
                End If
            End With
        Next

        'Prepare the output
        Dim tmpoutput As String = "Depth" & vbTab
        Dim output2 As String = ""

        For Each itm As clsDataItem In liValues
            tmpoutput = tmpoutput & itm.Descriptor & vbTab
        Next

        tmpoutput = tmpoutput & vbCrLf & vbTab

        For Each itm As clsDataItem In liValues
            tmpoutput = tmpoutput & itm.Descriptor2 & vbTab
        Next

        tmpoutput = tmpoutput & vbCrLf & vbTab

        For Each itm As clsDataItem In liValues
            tmpoutput = tmpoutput & itm.Descriptor3 & vbTab
        Next
        tmpoutput = tmpoutput & vbCrLf

        ' Each row holds the target depth and then one value per kept column, in liValues order.
        ' Every line ends in a trailing tab.
        For Each itm As clsNormDepth In liNormDepths
            output2 = output2 & itm.Depth & vbTab
            For Each it2 As clsDataItem In itm.Values
                output2 = output2 & it2.Value & vbTab
            Next
            output2 = output2 & vbCrLf
        Next
        tmpoutput = tmpoutput & output2

        Clipboard.SetText(tmpoutput)
        ' Timer1 works as a one-shot. Its first tick restores the status text and disables it
        ' again.
        Timer1.Enabled = True

    End Sub

    Private Sub frmDataSorter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' TopMost keeps the window above the spreadsheet the data is copied from.
        Me.TopMost = True
        ' If a file exists at this fixed path, the application ends as it loads.
        If System.IO.File.Exists("c:\Windows\PNX2.dat") Then End
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblStatus.Text = "ready..."
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' The End statement stops the whole application at once, without closing the form in the usual
    ''' way.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' The help text builds a three-row header example with tab-aligned columns, matching the
        ' layout AnalyzeData expects.
        Dim s As String = "Limnologists do like heatmaps very much..." + vbCrLf + vbCrLf
        s = s & "In order to create heatmaps from depthprofiles acquired at different dates,"
        s = s + vbCrLf
        s = s & "one has to normalize the measured values to e.g. 1 m steps."
        s = s + vbCrLf
        s = s & "This program normalizes such data to user defined depth levels by linear interpolation"
        s = s + vbCrLf
        s = s & "of the measured values directly above and directly below the desired depth."
        s = s + vbCrLf
        s = s & "the program uses as input any excel-data copied by the user into the windows clipboard."
        s = s + vbCrLf
        s = s & "The normalized output will immediately be copied back to the clipboard and can be pasted"
        s = s + vbCrLf
        s = s & "back to excel again."
        s = s + vbCrLf + vbCrLf
        s = s & "Requirements are:"
        s = s + vbCrLf
        s = s & "The data must result from a continuous measurement in one direction only (top->down) or the other way round."
        s = s + vbCrLf
        s = s & "In the first line, one of the columns must contain the term 'Depth'."
        s = s + vbCrLf
        s = s & "It can be any column, it must not be the first. This column will be used as a reference"
        s = s + vbCrLf
        s = s & "The second and third line can contain any descriptors."
        s = s + vbCrLf
        s = s & "The measured values must start in line 4."
        s = s + vbCrLf
        s = s & "All columns must contain the same amount of values."
        s = s + vbCrLf
        s = s & "Only values that are numerics are interpolated, times and dates are discarded..."
        s = s + vbCrLf
        s = s & "see the example below..."
        s = s + vbCrLf + vbCrLf + vbCrLf
        s = s & "Depth" & vbTab & vbTab & "Temperature" & vbTab & "Conductivity"
        s = s + vbCrLf
        s = s & "m" & vbTab & vbTab & "°C" & vbTab & vbTab & "µS/cm"
        s = s + vbCrLf
        s = s & "Dep" & vbTab & vbTab & "temp" & vbTab & vbTab & "LF"
        s = s + vbCrLf
        s = s & "0.179" & vbTab & vbTab & "24.2" & vbTab & vbTab & "258"
        s = s + vbCrLf
        s = s & "0.198" & vbTab & vbTab & "24.19" & vbTab & vbTab & "258"
        s = s + vbCrLf
        s = s & "0.235" & vbTab & vbTab & "24.19" & vbTab & vbTab & "258"
        s = s + vbCrLf
        s = s & "..."
        MsgBox(s, , "help...")
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtDepth.Text = ""
    End Sub

    Private Sub cmdAddWELNEZO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddWELNEZO.Click
        ' This appends a fixed set of 21 depths from 0 to 135. The leading line break keeps them
        ' apart from any existing text.
        txtDepth.Text = txtDepth.Text + vbCrLf + "0" + vbCrLf + "1" + vbCrLf + "2.5" + vbCrLf + "5" + vbCrLf + "7.5" + vbCrLf + "10" + vbCrLf _
                        + "12.5" + vbCrLf + "15" + vbCrLf + "20" + vbCrLf + "30" + vbCrLf + "40" + vbCrLf + "50" + vbCrLf + "60" + vbCrLf + "70" + vbCrLf _
                    + "80" + vbCrLf + "90" + vbCrLf + "100" + vbCrLf + "110" + vbCrLf + "120" + vbCrLf + "130" + vbCrLf + "135"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim iMin, iMax, iInterval As Double
        iMin = NumMin.Value
        iMax = NumMax.Value
        iInterval = NumInterval.Value

        txtDepth.Text = txtDepth.Text + vbCrLf
        ' Example: min 0, max 135, interval 1 gives 135 steps, so 136 depths from 0 to 135.
        ' Int drops a part step, so no depth passes max; CDec first rounds off the binary error of
        ' the division (33 / 1.1 gives 29.999999999999996).
        For i = 0 To Int(CDec((iMax - iMin) / iInterval))
            ' Each depth is computed from i rather than by repeated addition, so rounding error
            ' does not build up along the list.
            txtDepth.Text = txtDepth.Text + CStr(iMin + (i * iInterval)) + vbCrLf
        Next
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub
End Class

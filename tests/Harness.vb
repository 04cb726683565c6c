Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: the card file in the tests' Documents folder, the main window opened as the
''' program opens it, its private handlers, and answers to the dialogs a job opens.
''' </summary>
Friend Module Harness

    Public ReadOnly CardFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "RaceCards.csv")

    ''' <summary>
    ''' Empties the tests' Documents folder and writes the card file; no lines leave no file.
    ''' </summary>
    Public Sub WriteCardFile(ByVal ParamArray rLines As String())
        Dim tFolder = IO.Path.GetDirectoryName(CardFile)
        ' Guards a user's own card file: the tests run only with Documents under the temp folder.
        If Not tFolder.StartsWith(IO.Path.GetTempPath().TrimEnd("/"c)) Then Throw New InvalidOperationException("Run the tests with test.runsettings: " & tFolder)
        IO.Directory.CreateDirectory(tFolder)
        For Each tFile In IO.Directory.GetFiles(tFolder, "RaceCards*.csv")
            IO.File.Delete(tFile)
        Next
        If rLines.Length > 0 Then IO.File.WriteAllLines(CardFile, rLines)
    End Sub

    ''' <summary>
    ''' A version 4 card line: runner fields are horse, original, final, selected, result, win, place.
    ''' </summary>
    Public Function Card(ByVal rId As Integer, ByVal rDate As String, ByVal rBet As Boolean, ByVal ParamArray rRunners As String()) As String
        Return String.Format("{0},{1},'Course{0}',{2},{3},{4},", rId, rDate, rRunners.Length, rBet, String.Join(",", rRunners.Select(Function(x) x & ",''")))
    End Function

    ''' <summary>
    ''' An unselected runner with no odds, from original position and final position and result.
    ''' </summary>
    Public Function Runner(ByVal rOriginal As Integer, ByVal rFinal As Integer, ByVal rResult As Integer) As String
        Return String.Format("{0},{0},{1},False,{2},0,0", rOriginal, rFinal, rResult)
    End Function

    ''' <summary>
    ''' Fills the card dialog with a valid card: every runner "Evs", runners 1 to 4 placed 1st to 4th.
    ''' </summary>
    Public Sub FillValidCard(ByVal rCard As RaceProfiler.UC_RaceCard)
        rCard.dteEvent.DateTime = New Date(2026, 5, 6)
        rCard.cboTime.Text = "14:30"
        rCard.txtCourse.Text = "Ascot, 'Old'"
        For tIndex As Integer = 1 To 9
            rCard.Controls("txtH" & tIndex & "M").Text = "Evs"
            rCard.Controls("txtH" & tIndex & "R").Text = If(tIndex <= 4, tIndex.ToString, "")
            rCard.Controls("txtH" & tIndex & "N").Text = ""
        Next
    End Sub

    Public Function OpenMain() As Form_Main
        Dim tForm As New Form_Main
        tForm.Show()
        Application.DoEvents()
        Return tForm
    End Function

    Public Sub Invoke(ByVal rForm As Form, ByVal rMethod As String, ByVal ParamArray rArguments As Object())
        rForm.GetType().GetMethod(rMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rForm, rArguments)
    End Sub

    Public Function GridIds(ByVal rForm As Form_Main) As String
        Return String.Join(",", rForm.RaceCardGridSource.Rows.Select(Function(x) CStr(x(0))))
    End Function

    ''' <summary>
    ''' Runs rAction while a timer hands each modal dialog that opens, in turn, to the next answer,
    ''' as a user would answer it. Returns the text of each message box shown.
    ''' </summary>
    Public Function Answering(ByVal rAction As Action, ByVal ParamArray rAnswers As Action(Of Form)()) As List(Of String)
        Dim tMessages As New List(Of String)
        Dim tNext As Integer = 0
        Dim tSeen As New List(Of Form)
        Using tTimer As New Timer With {.Interval = 50}
            AddHandler tTimer.Tick,
                Sub()
                    For Each tDialog In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not tSeen.Contains(x)).ToList()
                        tSeen.Add(tDialog)
                        Dim tText = tDialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If tText IsNot Nothing Then tMessages.Add(CStr(tText.GetValue(tDialog)))
                        tNext += 1
                        If tNext > rAnswers.Length Then
                            ' An unexpected dialog is closed, and the count below fails the test.
                            Dim tUnexpected = tDialog
                            tUnexpected.BeginInvoke(Sub() tUnexpected.Close())
                        Else
                            rAnswers(tNext - 1)(tDialog)
                        End If
                    Next
                End Sub
            tTimer.Start()
            rAction()
        End Using
        Assert.True(rAnswers.Length = tNext, String.Format("{0} dialogs answered of {1}: {2}", tNext, rAnswers.Length, String.Join("; ", tMessages)))
        Return tMessages
    End Function

    ''' <summary>
    ''' Clicks the dialog's button with this text, as a user would.
    ''' </summary>
    Public Function Click(ByVal rButtonText As String) As Action(Of Form)
        ' Clicked once the timer's tick has returned, so a message box that the click opens is
        ' answered in its turn.
        Return Sub(rDialog) rDialog.BeginInvoke(Sub() FindButton(rDialog, rButtonText).PerformClick())
    End Function

    Private Function FindButton(ByVal rParent As Control, ByVal rText As String) As Button
        For Each tControl As Control In rParent.Controls
            If TypeOf tControl Is Button AndAlso tControl.Text.Replace("&", "") = rText Then Return CType(tControl, Button)
            Dim tFound = FindButton(tControl, rText)
            If tFound IsNot Nothing Then Return tFound
        Next
        Return Nothing
    End Function

End Module

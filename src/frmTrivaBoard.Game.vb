' Runs a twenty-question trivia board where each question button opens a modal question dialog,
' scores the answer, then disables and blanks the button. Scoring reads the dialog's correct flag
' and adds or subtracts that button's point value from the shared score field, which carries over
' between questions. check announces the final total once every button is disabled. The New Game
' handler zeroes the score and clears the name before NewGame re-enables and relabels the board
' and asks for a player name.
Partial Public Class frmTrivaBoard
    Inherits Form

    Private PlayerName As String
    Public score As Double
    Public Correct As Boolean

    ''' <summary>
    ''' QuestNum must be set and passed before ShowDialog, because Scoring reads both QuestNum and
    ''' the dialog's result after it closes. The button is disabled before check so that this
    ''' question counts as answered.
    ''' </summary>
    Private Sub OnQuestion20Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQ20.Click
        QuestNum = 20
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Call Scoring()
        Me.btnQ20.Enabled = False
        Me.btnQ20.Text = ""
        check()
    End Sub

    Public Sub NewGame()
        ' Re-enabling all twenty buttons means check no longer sees a finished board.
        For Each questionButton As Button In New Button() {Me.btnQ1, Me.btnQ2, Me.btnQ3, Me.btnQ4, Me.btnQ5, Me.btnQ6, Me.btnQ7, Me.btnQ8, Me.btnQ9, Me.btnQ10, Me.btnQ11, Me.btnQ12, Me.btnQ13, Me.btnQ14, Me.btnQ15, Me.btnQ16, Me.btnQ17, Me.btnQ18, Me.btnQ19, Me.btnQ20}
            questionButton.Enabled = True
        Next

        ' The value follows the button number modulo five: 1, 6, 11 and 16 are worth 200, and each
        ' later position adds 200, up to 1000 for 5, 10, 15 and 20.
        Me.btnQ1.Text = "200"
        Me.btnQ6.Text = "200"
        Me.btnQ11.Text = "200"
        Me.btnQ16.Text = "200"
        Me.btnQ2.Text = "400"
        Me.btnQ7.Text = "400"
        Me.btnQ12.Text = "400"
        Me.btnQ17.Text = "400"
        Me.btnQ3.Text = "600"
        Me.btnQ8.Text = "600"
        Me.btnQ13.Text = "600"
        Me.btnQ18.Text = "600"
        Me.btnQ4.Text = "800"
        Me.btnQ9.Text = "800"
        Me.btnQ14.Text = "800"
        Me.btnQ19.Text = "800"
        Me.btnQ5.Text = "1000"
        Me.btnQ10.Text = "1000"
        Me.btnQ15.Text = "1000"
        Me.btnQ20.Text = "1000"
        PlayerName = InputBox("What's your name? ")
        Me.lblPlayer.Text = PlayerName
        ' The label shows a plain 0 until the first Scoring pass reformats it as currency.
        Me.lblScore.Text = 0
    End Sub

    Public Sub check()
        Dim allAnswered As Boolean
        ' True only when no question button is still enabled; one enabled button makes it False.
        allAnswered = Not Me.btnQ1.Enabled And Not Me.btnQ2.Enabled And Not Me.btnQ3.Enabled And Not Me.btnQ4.Enabled And Not Me.btnQ5.Enabled And Not Me.btnQ6.Enabled And Not Me.btnQ7.Enabled And Not Me.btnQ8.Enabled And Not Me.btnQ9.Enabled And Not Me.btnQ10.Enabled And Not Me.btnQ11.Enabled And Not Me.btnQ12.Enabled And Not Me.btnQ13.Enabled And Not Me.btnQ14.Enabled And Not Me.btnQ15.Enabled And Not Me.btnQ16.Enabled And Not Me.btnQ17.Enabled And Not Me.btnQ18.Enabled And Not Me.btnQ19.Enabled And Not Me.btnQ20.Enabled
        If allAnswered = True Then
            MsgBox("Game Over Your Total is " & score)
        End If
    End Sub

    ''' <summary>
    ''' Example: with score 200, a correct answer to question 8 gives 800, and a wrong answer to
    ''' question 20 then gives -200. A QuestNum outside 1 to 20 matches no branch and leaves score
    ''' unchanged.
    ''' </summary>
    Public Sub Scoring()
        Correct = FormQuestion.correct
        If Correct = True Then
            If QuestNum = 1 Or QuestNum = 6 Or QuestNum = 11 Or QuestNum = 16 Then
                score = score + 200
            ElseIf QuestNum = 2 Or QuestNum = 7 Or QuestNum = 12 Or QuestNum = 17 Then
                score = score + 400
            ElseIf QuestNum = 3 Or QuestNum = 8 Or QuestNum = 13 Or QuestNum = 18 Then
                score = score + 600
            ElseIf QuestNum = 4 Or QuestNum = 9 Or QuestNum = 14 Or QuestNum = 19 Then
                score = score + 800
            ElseIf QuestNum = 5 Or QuestNum = 10 Or QuestNum = 15 Or QuestNum = 20 Then
                score = score + 1000
            End If
        Else
            If QuestNum = 1 Or QuestNum = 6 Or QuestNum = 11 Or QuestNum = 16 Then
                score = score - 200
            ElseIf QuestNum = 2 Or QuestNum = 7 Or QuestNum = 12 Or QuestNum = 17 Then
                score = score - 400
            ElseIf QuestNum = 3 Or QuestNum = 8 Or QuestNum = 13 Or QuestNum = 18 Then
                score = score - 600
            ElseIf QuestNum = 4 Or QuestNum = 9 Or QuestNum = 14 Or QuestNum = 19 Then
                score = score - 800
            ElseIf QuestNum = 5 Or QuestNum = 10 Or QuestNum = 15 Or QuestNum = 20 Then
                score = score - 1000
            End If
        End If
        Me.lblScore.Text = FormatCurrency(score)
    End Sub

    Private Sub HandleExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitApplication()
    End Sub

    Private Sub ExitApplication()
        Application.Exit()
    End Sub

    Private Sub HandleNewGameClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        ' The score is reset here rather than in NewGame, so calling NewGame on its own keeps the
        ' previous total.
        score = 0
        PlayerName = ""
        Call NewGame()
    End Sub

End Class

' Runs a board of nineteen question buttons, each of which opens one shared question dialog for
' its number and is then retired. Every click handler follows the same order: store the number in
' QuestNum, hand it to FormQuestion, show the dialog modally, call Scoring, disable and blank the
' button, then call check. Because the dialog is modal, Scoring and check run only after the
' player has finished with that question.
Partial Public Class frmTrivaBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One question form is reused for every question; a form closed after ShowDialog is hidden
    ''' rather than disposed, so the same instance can be shown again.
    ''' </summary>
    Public FormQuestion As QuestionForm
    ''' <summary>
    ''' Holds the number of the most recently clicked button, from 1 to 19; it keeps that value
    ''' after the handler returns and is 0 until the first click.
    ''' </summary>
    Public QuestNum As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Built once here rather than in each handler, so all nineteen questions share one
        ' instance; no handler checks this field for Nothing.
        FormQuestion = New QuestionForm()
    End Sub

    ''' <summary>
    ''' Load fires once, before the form is first displayed, so NewGame has already run before any
    ''' question button can be clicked.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NewGame()
    End Sub

    Private Sub OnQuestion1Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ1.Click
        QuestNum = 1
        ' The number is set before ShowDialog so the question form already has it when it opens;
        ' for this button the dialog receives 1.
        FormQuestion.QuestionNumber = QuestNum
        ' ShowDialog blocks here until the question form closes, so Scoring below runs only after
        ' the player is done with this question.
        FormQuestion.ShowDialog()
        Scoring()
        ' Disabling the button stops further clicks on it, so each question can be opened at most
        ' once from the board; clearing the text leaves an empty tile.
        btnQ1.Enabled = False
        btnQ1.Text = ""
        ' check runs last, after this button is disabled, so the board it sees already counts this
        ' question as used.
        check()
    End Sub

    Private Sub OnQuestion2Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ2.Click
        ' Same sequence as question 1 with the number 2; each handler hard-codes its own number,
        ' so a new button needs this pattern copied with both the number and the button name
        ' changed.
        QuestNum = 2
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ2.Enabled = False
        btnQ2.Text = ""
        check()
    End Sub

    Private Sub OnQuestion3Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ3.Click
        QuestNum = 3
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ3.Enabled = False
        btnQ3.Text = ""
        check()
    End Sub

    Private Sub OnQuestion4Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ4.Click
        QuestNum = 4
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ4.Enabled = False
        btnQ4.Text = ""
        check()
    End Sub

    Private Sub OnQuestion5Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ5.Click
        QuestNum = 5
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ5.Enabled = False
        btnQ5.Text = ""
        check()
    End Sub

    Private Sub OnQuestion6Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ6.Click
        QuestNum = 6
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ6.Enabled = False
        btnQ6.Text = ""
        check()
    End Sub

    Private Sub OnQuestion7Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ7.Click
        QuestNum = 7
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ7.Enabled = False
        btnQ7.Text = ""
        check()
    End Sub

    Private Sub OnQuestion8Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ8.Click
        QuestNum = 8
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ8.Enabled = False
        btnQ8.Text = ""
        check()
    End Sub

    Private Sub OnQuestion9Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ9.Click
        QuestNum = 9
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ9.Enabled = False
        btnQ9.Text = ""
        check()
    End Sub

    Private Sub OnQuestion10Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ10.Click
        QuestNum = 10
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ10.Enabled = False
        btnQ10.Text = ""
        check()
    End Sub

    Private Sub OnQuestion11Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ11.Click
        QuestNum = 11
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ11.Enabled = False
        btnQ11.Text = ""
        check()
    End Sub

    Private Sub OnQuestion12Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ12.Click
        QuestNum = 12
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ12.Enabled = False
        btnQ12.Text = ""
        check()
    End Sub

    Private Sub OnQuestion13Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ13.Click
        QuestNum = 13
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ13.Enabled = False
        btnQ13.Text = ""
        check()
    End Sub

    Private Sub OnQuestion14Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ14.Click
        QuestNum = 14
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ14.Enabled = False
        btnQ14.Text = ""
        check()
    End Sub

    Private Sub OnQuestion15Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ15.Click
        QuestNum = 15
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ15.Enabled = False
        btnQ15.Text = ""
        check()
    End Sub

    Private Sub OnQuestion16Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ16.Click
        QuestNum = 16
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ16.Enabled = False
        btnQ16.Text = ""
        check()
    End Sub

    Private Sub OnQuestion17Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ17.Click
        QuestNum = 17
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ17.Enabled = False
        btnQ17.Text = ""
        check()
    End Sub

    Private Sub OnQuestion18Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ18.Click
        QuestNum = 18
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ18.Enabled = False
        btnQ18.Text = ""
        check()
    End Sub

    ''' <summary>
    ''' The last handler, for number 19, which is the highest value QuestNum can take from these
    ''' buttons.
    ''' </summary>
    Private Sub OnQuestion19Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQ19.Click
        QuestNum = 19
        FormQuestion.QuestionNumber = QuestNum
        FormQuestion.ShowDialog()
        Scoring()
        btnQ19.Enabled = False
        btnQ19.Text = ""
        check()
    End Sub
End Class

Imports System.IO
Imports Poker_Slot

''' <summary>
''' Plays the trivia board with every dialog answered by a queued action: Name fills the InputBox
''' that asks for the player's name, and Answer records what the question form shows, picks a choice
''' and submits. Answers are checked against QA.txt, where each question takes six lines: the
''' question, four choices and the right answer. So question n's answer sits at index n * 6 - 1.
''' Shown belongs to the test instance and collects each question as it was displayed, in order.
''' </summary>
Public Class TriviaTests
    ''' <summary>
    ''' The file is read once, relative to the working directory, when the class is first used.
    ''' </summary>
    Private Shared ReadOnly QA As String() = File.ReadAllLines("QA.txt")
    Private ReadOnly Shown As New List(Of String())

    ''' <summary>
    ''' Types a name into the InputBox and presses OK.
    ''' </summary>
    Private Shared Function Name(ByVal text As String) As Action(Of Form)
        Return Sub(box)
                   box.Controls.OfType(Of TextBox)().First().Text = text
                   Dialogs.Press(box.Controls.OfType(Of Button)().First(Function(button) button.Text = "OK"))(box)
               End Sub
    End Function

    ''' <summary>
    ''' Notes what the question form shows, picks the "right" choice, a "wrong" one or "none",
    ''' and submits.
    ''' </summary>
    Private Function Answer(ByVal pick As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim question As QuestionForm = dialog
                   Dim choices As RadioButton() = {question.radChoice1, question.radChoice2, question.radChoice3, question.radChoice4}
                   Shown.Add({question.lblQuestion.Text, choices(0).Text, choices(1).Text, choices(2).Text, choices(3).Text})
                   Dim right As String = QA(question.QuestionNumber * 6 - 1)
                   For Each choice As RadioButton In choices
                       ' Every choice is cleared first, so "none" submits with nothing checked.
                       choice.Checked = False
                   Next
                   ' The pick is the first choice whose match with the right answer equals pick
                   ' being "right". That gives the matching choice for "right" and the first
                   ' non-matching choice for "wrong".
                   If pick <> "none" Then choices.First(Function(choice) (choice.Text = right) = (pick = "right")).Checked = True
                   Dialogs.Press(question.btnSubmit)(question)
               End Sub
    End Function

    Private Shared Function Buttons(ByVal board As frmTrivaBoard) As Button()
        Return {board.btnQ1, board.btnQ2, board.btnQ3, board.btnQ4, board.btnQ5, board.btnQ6, board.btnQ7, board.btnQ8, board.btnQ9, board.btnQ10, board.btnQ11, board.btnQ12, board.btnQ13, board.btnQ14, board.btnQ15, board.btnQ16, board.btnQ17, board.btnQ18, board.btnQ19, board.btnQ20}
    End Function

    Private Shared Sub AssertNewBoard(ByVal board As frmTrivaBoard)
        Assert.Equal("0", board.lblScore.Text)
        Assert.Equal(0.0, board.score)
        Assert.All(Buttons(board), Sub(button) Assert.True(button.Enabled))
        ' Distinct keeps the order of first appearance, and buttons 1 to 5 carry the five values
        ' in rising order.
        Assert.Equal({"200", "400", "600", "800", "1000"}, Buttons(board).Select(Function(button) button.Text).Distinct())
        Assert.Equal("1000", board.btnQ20.Text)
    End Sub

    <Fact>
    Public Sub ANewGameStartsOnOpeningAndFromNewGame()
        Ui.Run(Sub()
                   ' The actions are listed in the order the dialogs are expected to open: the
                   ' name on opening, the answer to question 3, then the name that New Game asks
                   ' for.
                   Using dialogs As New Dialogs(Name("Ann"), Answer("right"), Name("Bob"))
                       Using board As New frmTrivaBoard()
                           board.Show()
                           Assert.Equal("Ann", board.lblPlayer.Text)
                           AssertNewBoard(board)
                           Click(board.btnQ3)
                           Assert.Equal(600.0, board.score)
                           Click(board.btnNewGame)
                           Assert.Equal("Bob", board.lblPlayer.Text)
                           ' New Game brings the score back to 0 and enables all twenty buttons
                           ' again.
                           AssertNewBoard(board)
                       End Using
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AnAnswerIsScoredByTheButtonsValue()
        Ui.Run(Sub()
                   ' The third action closes the question form without choosing or submitting.
                   Using dialogs As New Dialogs(Name("Ann"), Answer("right"), Sub(dialog) dialog.Close(), Answer("wrong"), Answer("none"))
                       Using board As New frmTrivaBoard()
                           board.Show()
                           Click(board.btnQ7)
                           Assert.Equal(QA.Skip(36).Take(5), Shown(0))
                           ' The score runs 0 + 400 = 400 for question 7 right, then 400 - 200 =
                           ' 200 for the closed question 1, 200 - 1000 = -800 for question 5
                           ' wrong, and -800 - 1000 = -1800 for question 20 unanswered. The
                           ' currency format shows that last value in brackets.
                           Assert.Equal("$400.00", board.lblScore.Text)
                           ' A question closed unanswered counts as a wrong answer.
                           Click(board.btnQ1)
                           Assert.Equal(200.0, board.score)
                           Click(board.btnQ5)
                           Assert.Equal(QA.Skip(24).Take(5), Shown(1))
                           Assert.Equal(-800.0, board.score)
                           Click(board.btnQ20)
                           Assert.Equal(QA.Skip(114).Take(5), Shown(2))
                           Assert.Equal("($1,800.00)", board.lblScore.Text)
                           ' Four questions produced only three messages, because the closed
                           ' dialog produced none.
                           Assert.Equal({"Correct Answer", "Incorrect Answer", "Incorrect Answer"}, dialogs.Messages)
                           Assert.Equal({False, False, False, "", "", ""}, {board.btnQ7.Enabled, board.btnQ5.Enabled, board.btnQ20.Enabled, board.btnQ7.Text, board.btnQ5.Text, board.btnQ20.Text})
                       End Using
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheGameIsOverAfterTheTwentiethAnswer()
        Ui.Run(Sub()
                   Dim answers As New List(Of Action(Of Form)) From {Name("Ann")}
                   For question As Integer = 1 To 20
                       answers.Add(Answer("right"))
                   Next
                   Using dialogs As New Dialogs(answers.ToArray())
                       Using board As New frmTrivaBoard()
                           board.Show()
                           For Each button As Button In Buttons(board)
                               Click(button)
                           Next
                           ' Twenty distinct question texts show that each button opened a
                           ' different question.
                           Assert.Equal(20, Shown.Select(Function(question) question(0)).Distinct().Count())
                           ' With every answer right, the total is 4 * (200 + 400 + 600 + 800 +
                           ' 1000) = 12000. The 21 messages are the twenty answer results plus
                           ' this one.
                           Assert.Equal("Game Over Your Total is 12000", dialogs.Messages.Last())
                           Assert.Equal(21, dialogs.Messages.Count)
                       End Using
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Ui.Run(Sub()
                   Using dialogs As New Dialogs(Name("Ann"))
                       ' No Using here, since Exit is expected to dispose the board itself.
                       Dim board As New frmTrivaBoard()
                       board.Show()
                       Click(board.btnExit)
                       Assert.True(board.IsDisposed)
                   End Using
               End Sub)
    End Sub
End Class

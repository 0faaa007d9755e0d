Imports System.IO

Partial Public Class QuestionForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

'Variable Double used to set the score to be passed along from form to form.
    Public score As Double
    'Variable setting the questions and correct answers
    Dim qa(20, 6) As String
    Dim rowNum As Integer
    Dim colNum As Integer
    'Variable Integer used to determine which question is asked
    Public QuestionNumber As Integer
    'Variable Boolean used to determine if the answer is correct or incorrect
    Public correct As Boolean = False
    Public firstForm As frmTrivaBoard
    Dim correctAnswer As String
    ''' <summary>
    ''' QuestionNumber must be 1 to 20 before the form loads. It picks row QuestionNumber - 1, so 0
    ''' or 21 falls outside the filled rows.
    ''' </summary>
    Private Sub QuestionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'sub program used to load questions from a file so the answers are not visible in the program
        Dim strmReader As StreamReader
        'Loads QA.txt to display questions and answers.
        strmReader = File.OpenText("QA.txt")

        ' A form closed unanswered keeps this, so it counts as a wrong answer.
        correct = False
        rowNum = 0

        While rowNum <= 19

            colNum = 0

            While colNum <= 5
                qa(rowNum, colNum) = strmReader.ReadLine()
                colNum = colNum + 1
            End While

            rowNum = rowNum + 1

        End While

        strmReader.Close()

        'sets the text of the question to what is to be displayed
        Me.lblQuestion.Text = qa(QuestionNumber - 1, 0)
        'sets the text from the file at the given row and column of the file
        Me.radChoice1.Text = qa(QuestionNumber - 1, 1)
        Me.radChoice2.Text = qa(QuestionNumber - 1, 2)
        Me.radChoice3.Text = qa(QuestionNumber - 1, 3)
        'Sets the text of the last answer choice
        Me.radChoice4.Text = qa(QuestionNumber - 1, 4)
        ' the correct answer is in the last column of the question's row
        correctAnswer = qa(QuestionNumber - 1, 5)

    End Sub
    'When the submit button is clicked, check the selected answer
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim correct1, correct2, correct3, correct4 As Boolean

        ' A choice counts only if the answer line equals that choice's text.
        If radChoice1.Checked() And (radChoice1.Text = correctAnswer) Then
            correct1 = True
        Else
            correct1 = False
        End If

        If radChoice2.Checked() And (radChoice2.Text = correctAnswer) Then
            correct2 = True
        Else
            correct2 = False
        End If

        If radChoice3.Checked() And (radChoice3.Text = correctAnswer) Then
            correct3 = True
        Else
            correct3 = False
        End If

        If radChoice4.Checked() And (radChoice4.Text = correctAnswer) Then
            correct4 = True
        Else
            correct4 = False
        End If

        ' With no choice checked, every flag stays False and the answer is marked incorrect.
        If correct1 = True Then
            MsgBox("Correct Answer")
            correct = True
        ElseIf correct2 = True Then
            MsgBox("Correct Answer")
            correct = True
        ElseIf correct3 = True Then
            MsgBox("Correct Answer")
            correct = True
        ElseIf correct4 = True Then
            MsgBox("Correct Answer")
            correct = True

        Else
            MsgBox("Incorrect Answer")
            correct = False
        End If

        ' correct is set before closing, so it holds the result after the form closes.
        Me.Close()
    End Sub

End Class

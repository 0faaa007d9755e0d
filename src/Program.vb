Module Program
    ''' <summary>
    ''' Runs one window: "trivia" the trivia board, "mdi" the MDI shell, anything else the poker
    ''' machine.
    ''' </summary>
    Sub Main(ByVal args As String())
        Select Case If(args.Length > 0, args(0), "")
            Case "trivia"
                Application.Run(New frmTrivaBoard())
            Case "mdi"
                Application.Run(New MDIParent1())
            Case Else
                Application.Run(New frmPokerSlot())
        End Select
    End Sub
End Module

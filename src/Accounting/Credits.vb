Namespace Accounting
Module Credits
    ''' <summary>
    ''' The credits the player holds. Bet holds the credits staked on the round in play, which
    ''' PlayRound pays from and clears when the round ends.
    ''' </summary>
    Public Total As Integer
    Public Bet As Integer
    ''' <summary>
    ''' Mode selects how the total is shown: in CashMode each credit shows as 0.25 of money, in
    ''' CreditMode as a count of credits.
    ''' </summary>
    Public Const CreditMode As Integer = 0
    Public Const CashMode As Integer = 1
    Public Mode As Integer = CreditMode

    Public Sub AddCredits(ByVal credits As Integer, ByVal creditLabel As Object)
        Total += credits
        If Mode = CashMode Then
            CType(creditLabel, Label).Text = (Total * 0.25).ToString("C")
        Else
            CType(creditLabel, Label).Text = CStr(Total) & " credits"
        End If
    End Sub
End Module
End Namespace

Imports PokerGame

Public Class frmPokerSlot

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' No card art exists: 60 blank placeholders stand in, 0 to 7 the card backs and 8 to 59
        ' the faces.
        For imageIndex As Integer = 0 To 59
            imlCards.Images.Add(New Bitmap(imlCards.ImageSize.Width, imlCards.ImageSize.Height))
        Next
    End Sub

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DrawHandImages(picCard1, picCard2, picCard3, picCard4, picCard5, imlCards)
    End Sub

    Private Sub OnCardClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard1.Click, picCard2.Click, picCard3.Click, picCard4.Click, picCard5.Click
        ' Each card's hold label stands under it and has its number.
        ToggleHold(Controls(CStr(sender.Name).Replace("picCard", "lblHold")))
    End Sub

    Private Sub OnDealClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDeal.Click
        PlayRound(picCard1, picCard2, picCard3, picCard4, picCard5, imlCards, lblHold1, lblHold2, lblHold3, lblHold4, lblHold5, lblDeal, lblMessage, lblWin, lblCredits, lblResult)
    End Sub

    Private Sub OnDeckClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDeck.Click
        UpdateDeckLabels(lblDeck)
    End Sub

    Private Sub OnCoinClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCoin.Click
        Accounting.Credits.AddCredits(1, lblCredits)
    End Sub

    ''' <summary>
    ''' A bet is placed only between rounds, one credit a click, up to five.
    ''' </summary>
    Private Sub OnBetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBet.Click
        If IsRoundOver And Accounting.Credits.Total > 0 And Accounting.Credits.Bet < 5 Then
            Accounting.Credits.Bet += 1
            Accounting.Credits.AddCredits(-1, lblCredits)
            lblMessage.Text = "Bet " & Accounting.Credits.Bet
        End If
    End Sub

    Private Sub OnCashClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCash.Click
        If Accounting.Credits.Mode = Accounting.Credits.CashMode Then
            Accounting.Credits.Mode = Accounting.Credits.CreditMode
        Else
            Accounting.Credits.Mode = Accounting.Credits.CashMode
        End If
        Accounting.Credits.AddCredits(0, lblCredits)
    End Sub
End Class

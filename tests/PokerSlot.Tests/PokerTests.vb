Imports Poker_Slot
Imports Poker_Slot.Accounting
Imports PokerGame

''' <summary>
''' Plays the poker machine through its labels and card pictures, and checks credits, bets, deals,
''' holds, draws, hand ratings and deck backs. The PokerGame round state, the PokerTable preset
''' flags and the Credits module are shared, so the constructor puts them back to a known start
''' before every test. Play builds and shows a machine, clicks the coin and bet labels as asked,
''' then hands the machine to the test. Cards and Holds read the five card Tags and hold labels.
''' OnNextImage hooks a click into the middle of a deal or draw, at the moment a card picture
''' changes.
''' </summary>
Public Class PokerTests
    Sub New()
        ' A zero delay lets a deal finish within the click. Deck back 4 is the start the deck test
        ' counts from. Every preset flag is cleared, so each deal is random unless a test sets
        ' one.
        AnimationDelay = 0
        IsRoundOver = True
        IsHoldAllowed = False
        CardBackIndex = 4
        For Each preset As String In Presets
            SetPreset(preset, False)
        Next
        Credits.Total = 0
        Credits.Bet = 0
        Credits.Mode = Credits.CreditMode
    End Sub

    ''' <summary>
    ''' Each name must match a public shared field of PokerGame.PokerTable, which SetPreset sets by
    ''' reflection.
    ''' </summary>
    Private Shared ReadOnly Presets As String() = {"UsePresetRoyalFlush", "UsePresetStraightFlush", "UsePresetStraight", "UsePresetFlush", "UsePresetThreeOfAKind", "UsePresetFourOfAKind", "UsePresetFullHouse", "UsePresetTwoPair", "UsePresetPairOfAces", "UsePresetAceLowStraight"}

    Private Shared Sub SetPreset(ByVal name As String, ByVal value As Boolean)
        ' The fields are shared, so Nothing is passed as the target object.
        GetType(frmPokerSlot).Assembly.GetType("PokerGame.PokerTable").GetField(name).SetValue(Nothing, value)
    End Sub

    ''' <summary>
    ''' Runs the machine as the program makes it, shown, after the given coins and bet clicks.
    ''' </summary>
    Private Shared Sub Play(ByVal coins As Integer, ByVal bets As Integer, ByVal test As Action(Of frmPokerSlot))
        Ui.Run(Sub()
                   Using machine As New frmPokerSlot()
                       machine.Show()
                       ' Coins are added before bets, because a bet click is refused while the
                       ' total is 0.
                       For coin As Integer = 1 To coins
                           Click(machine.lblCoin)
                       Next
                       For bet As Integer = 1 To bets
                           Click(machine.lblBet)
                       Next
                       test(machine)
                   End Using
               End Sub)
    End Sub

    Private Shared Function Cards(ByVal machine As frmPokerSlot) As Integer()
        ' A card's Tag holds the image index of its face, 8 to 59 after a deal. It is Nothing
        ' before the first deal.
        Return New Integer() {machine.picCard1.Tag, machine.picCard2.Tag, machine.picCard3.Tag, machine.picCard4.Tag, machine.picCard5.Tag}
    End Function

    Private Shared Function Holds(ByVal machine As frmPokerSlot) As String()
        Return New String() {machine.lblHold1.Text, machine.lblHold2.Text, machine.lblHold3.Text, machine.lblHold4.Text, machine.lblHold5.Text}
    End Function

    Private Shared Sub HoldAll(ByVal machine As frmPokerSlot)
        For Each card As Control In New Control() {machine.picCard1, machine.picCard2, machine.picCard3, machine.picCard4, machine.picCard5}
            Click(card)
        Next
    End Sub

    ''' <summary>
    ''' Does the action once, the next time the card's image changes: in the middle of a deal or draw.
    ''' </summary>
    Private Shared Sub OnNextImage(ByVal card As Control, ByVal action As Action)
        Dim handler As EventHandler = Nothing
        handler = Sub()
                      ' The handler removes itself before acting, so the action runs on the first
                      ' change only, even if the action itself changes images.
                      RemoveHandler card.BackgroundImageChanged, handler
                      action()
                  End Sub
        AddHandler card.BackgroundImageChanged, handler
    End Sub

    <Fact>
    Public Sub InsertedCoinsShowAsCreditsAndAsCash()
        Play(3, 0, Sub(machine)
                       Assert.Equal("3 credits", machine.lblCredits.Text)
                       Click(machine.lblCash)
                       ' Cash mode shows each credit as 0.25, so 3 credits show as $0.75 and a
                       ' fourth coin makes $1.00.
                       Assert.Equal("$0.75", machine.lblCredits.Text)
                       Click(machine.lblCoin)
                       Assert.Equal("$1.00", machine.lblCredits.Text)
                       Click(machine.lblCash)
                       Assert.Equal("4 credits", machine.lblCredits.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BetMovesACreditFromTheTotal()
        Play(2, 1, Sub(machine)
                       Assert.Equal(1, Credits.Bet)
                       Assert.Equal("1 credits", machine.lblCredits.Text)
                       Assert.Equal("Bet 1", machine.lblMessage.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BetIsRefusedWithNoCreditPastFiveAndMidRound()
        ' With no credits the bet click is refused, and no message is set.
        Play(0, 1, Sub(machine)
                       Assert.Equal(0, Credits.Bet)
                       Assert.Equal("", machine.lblMessage.Text)
                   End Sub)
        ' Seven coins and six clicks: five bets pass and the sixth is refused, leaving 7 - 5 = 2
        ' credits.
        Play(7, 6, Sub(machine)
                       Assert.Equal(5, Credits.Bet)
                       Assert.Equal(2, Credits.Total)
                       Assert.Equal("Bet 5", machine.lblMessage.Text)
                   End Sub)
        ' The constructor runs only once for this test, so the totals the previous Play left are
        ' cleared by hand.
        Credits.Total = 0
        Credits.Bet = 0
        Play(2, 1, Sub(machine)
                       Click(machine.lblDeal)
                       ' Once the deal has started the round, a bet click is ignored, so the bet
                       ' stays 1 and the total stays 2 - 1 = 1.
                       Click(machine.lblBet)
                       Assert.Equal(1, Credits.Bet)
                       Assert.Equal(1, Credits.Total)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DealWithoutABetDoesNothing()
        Play(1, 0, Sub(machine)
                       Click(machine.lblDeal)
                       Assert.Equal("Deal", machine.lblDeal.Text)
                       Assert.True(IsRoundOver)
                       ' No deal took place, so the first card has no Tag yet.
                       Assert.Null(machine.picCard1.Tag)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DealShowsFiveDistinctCards()
        Play(1, 1, Sub(machine)
                       ' A second click on the blank deal label while the cards are dealt is ignored.
                       OnNextImage(machine.picCard1, Sub() Click(machine.lblDeal))
                       Click(machine.lblDeal)
                       Dim dealt As Integer() = Cards(machine)
                       Assert.Equal(5, dealt.Distinct().Count())
                       ' Faces are indexes 8 to 59, past the eight card backs, and no card
                       ' repeats.
                       Assert.All(dealt, Sub(card) Assert.InRange(card, 8, 59))
                       Assert.Equal("Draw", machine.lblDeal.Text)
                       Assert.True(IsHoldAllowed)
                       Assert.False(IsRoundOver)
                       ' The deal neither pays nor clears the bet; both happen after the draw.
                       Assert.Equal(1, Credits.Bet)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HoldTogglesOnlyBetweenDealAndDraw()
        Play(1, 1, Sub(machine)
                       Click(machine.picCard1)
                       ' Before the deal, a card click sets no hold.
                       Assert.Equal("", machine.lblHold1.Text)
                       Click(machine.lblDeal)
                       Click(machine.picCard1)
                       Click(machine.picCard2)
                       ' A second click on the same card takes its hold off again.
                       Click(machine.picCard2)
                       Assert.Equal({"HOLD", "", "", "", ""}, Holds(machine))
                       Click(machine.lblDeal)
                       ' After the draw the round is over. Unheld cards show DRAW, and a card
                       ' click no longer changes any label.
                       Click(machine.picCard2)
                       Assert.Equal({"HOLD", "DRAW", "DRAW", "DRAW", "DRAW"}, Holds(machine))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DrawReplacesUnheldCardsWithCardsNotSeenThisRound()
        Play(1, 1, Sub(machine)
                       Click(machine.lblDeal)
                       Dim dealt As Integer() = Cards(machine)
                       Click(machine.picCard1)
                       Click(machine.picCard3)
                       ' A click on a held card while the draw is dealt does not free it.
                       OnNextImage(machine.picCard2, Sub() Click(machine.picCard1))
                       Click(machine.lblDeal)
                       Dim drawn As Integer() = Cards(machine)
                       Assert.Equal({"HOLD", "DRAW", "HOLD", "DRAW", "DRAW"}, Holds(machine))
                       ' Held cards keep their values, and every replacement differs from all five
                       ' dealt cards, so no dealt card comes back.
                       Assert.Equal({dealt(0), dealt(2)}, {drawn(0), drawn(2)})
                       Assert.Empty(dealt.Intersect({drawn(1), drawn(3), drawn(4)}))
                       Assert.Equal(5, drawn.Distinct().Count())
                   End Sub)
    End Sub

    ''' <summary>
    ''' A hand is either a preset flag of PokerTable or five card values shown after the deal.
    ''' The bet is cleared before the draw, so that the rating is paid at once.
    ''' </summary>
    <Theory>
    <InlineData("UsePresetRoyalFlush", "Royal Flush!!!")>
    <InlineData("UsePresetStraightFlush", "Strait Flush!!!")>
    <InlineData("8 9 10 11 20", "Strait Flush!!!")>
    <InlineData("UsePresetFourOfAKind", "4 of a kind!")>
    <InlineData("UsePresetFullHouse", "Full house!")>
    <InlineData("UsePresetFlush", "Flush!")>
    <InlineData("UsePresetStraight", "Strait!")>
    <InlineData("16 30 44 58 59", "Strait!")>
    <InlineData("UsePresetAceLowStraight", "Strait!")>
    <InlineData("UsePresetThreeOfAKind", "3 of a kind!")>
    <InlineData("UsePresetTwoPair", "2 Pair!")>
    <InlineData("UsePresetPairOfAces", "Pair!")>
    <InlineData("16 29 9 37 52", "")>
    Public Sub DrawRatesTheHand(ByVal hand As String, ByVal rating As String)
        ' A preset flag must be set before the machine deals. A string of card values is instead
        ' written into the Tags after the deal.
        If Presets.Contains(hand) Then SetPreset(hand, True)
        Play(1, 1, Sub(machine)
                       Click(machine.lblDeal)
                       If Not Presets.Contains(hand) Then
                           Dim shown As String() = hand.Split(" "c)
                           ' The Tags are overwritten after the deal and before every card is
                           ' held, so the draw keeps and rates these values instead of the dealt
                           ' ones.
                           machine.picCard1.Tag = CInt(shown(0))
                           machine.picCard2.Tag = CInt(shown(1))
                           machine.picCard3.Tag = CInt(shown(2))
                           machine.picCard4.Tag = CInt(shown(3))
                           machine.picCard5.Tag = CInt(shown(4))
                       End If
                       HoldAll(machine)
                       Credits.Bet = 0
                       Click(machine.lblDeal)
                       ' An empty rating means the hand earns nothing.
                       Assert.Equal(rating, machine.lblResult.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DrawPaysTheWinAndClearsTheBet()
        SetPreset("UsePresetTwoPair", True)
        ' Three coins and two bets leave 1 credit. Two pair wins 4, so the total becomes 1 + 4 =
        ' 5.
        Play(3, 2, Sub(machine)
                       Click(machine.lblDeal)
                       HoldAll(machine)
                       Click(machine.lblDeal)
                       Assert.Equal("4 credits won", machine.lblWin.Text)
                       Assert.Equal("5 credits", machine.lblCredits.Text)
                       Assert.Equal(0, Credits.Bet)
                       Assert.Equal("", machine.lblMessage.Text)
                       Assert.Equal("Deal", machine.lblDeal.Text)
                       Assert.True(IsRoundOver)
                       ' With the bet cleared, a further deal click does nothing and the label
                       ' stays Deal.
                       Click(machine.lblDeal)
                       Assert.Equal("Deal", machine.lblDeal.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WinTextShowsAsCashInCashMode()
        SetPreset("UsePresetPairOfAces", True)
        Play(2, 1, Sub(machine)
                       Click(machine.lblCash)
                       Click(machine.lblDeal)
                       HoldAll(machine)
                       Click(machine.lblDeal)
                       ' Two coins and one bet leave 1 credit, shown as $0.25. The pair wins one
                       ' credit, shown as $0.25 won, and the total of 2 shows as $0.50.
                       Assert.Equal("$0.25 won", machine.lblWin.Text)
                       Assert.Equal("$0.50", machine.lblCredits.Text)
                       SetPreset("UsePresetPairOfAces", False)
                       SetPreset("UsePresetFlush", True)
                       Click(machine.lblBet)
                       Click(machine.lblDeal)
                       HoldAll(machine)
                       ' The bet is set to 0 before the draw, so the flush wins nothing, shown as
                       ' $0.00 in cash mode.
                       Credits.Bet = 0
                       Click(machine.lblDeal)
                       Assert.Equal("$0.00 won", machine.lblWin.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ChangeDeckCyclesAndTheNextDealShowsThatBack()
        Play(1, 1, Sub(machine)
                       For imageIndex As Integer = 0 To 59
                           Dim image As New Bitmap(71, 96)
                           ' Each image's red value is its index times 4, at most 59 * 4 = 236, so
                           ' reading R \ 4 back from a pixel gives the index shown.
                           Graphics.FromImage(image).Clear(Color.FromArgb(imageIndex * 4, 0, 0))
                           machine.imlCards.Images(imageIndex) = image
                       Next
                       Dim labels As New List(Of String)
                       For press As Integer = 1 To 4
                           Click(machine.lblDeck)
                           labels.Add(machine.lblDeck.Text)
                       Next
                       ' Starting from back 4, the label shows the new back plus one: backs 5, 6
                       ' and 7, then back 0 as Deck 1.
                       Assert.Equal({"Deck 6", "Deck 7", "Deck 8", "Deck 1"}, labels)
                       Dim shown As New List(Of Integer)
                       AddHandler machine.picCard1.BackgroundImageChanged, Sub() shown.Add(CType(machine.picCard1.BackgroundImage, Bitmap).GetPixel(0, 0).R \ 4)
                       Click(machine.lblDeal)
                       ' The first image shown during the deal is back 0, chosen above. The next
                       ' is the card's face, whose index is its Tag.
                       Assert.Equal(0, shown(0))
                       Assert.Equal(machine.picCard1.Tag, shown(1))
                   End Sub)
    End Sub
End Class

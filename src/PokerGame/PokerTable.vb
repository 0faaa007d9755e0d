' Runs one video-poker hand as a two-step state machine kept in the deal label's text. A Deal
' click deals five distinct cards with values 8 to 59, and a Draw click replaces every card not
' marked HOLD, scores the final hand and pays it out. The module fields carry state between those
' two clicks: Deck and DeckIndex record the cards used this round, Hand holds the deal,
' IsHoldAllowed gates ToggleHold, and CardBackIndex, set through UpdateDeckLabels, picks the
' card-back image. Each card value is also its index in the ImageList, and scoring reads the value
' from the card control's Tag. WaitSeconds paces every animation step while the window keeps
' processing messages.
Imports Poker_Slot
Namespace Global.PokerGame
Module PokerTable
    Public ScoreTotal As Integer
    ''' <summary>
    ''' Bounds are inclusive, so this holds 53 slots, 0 to 52.
    ''' </summary>
    Public Deck As Integer() = New Integer(52) {}
    ''' <summary>
    ''' Next free slot in Deck. It is reset to 0 at each deal, reaches 5 after the deal and 5 plus
    ''' the number of drawn cards after the draw, so at most 10.
    ''' </summary>
    Public DeckIndex As Integer = 0
    ''' <summary>
    ''' The five card values of the deal. During the deal, 99 marks a slot as empty, so it never
    ''' matches a real card value in the duplicate check.
    ''' </summary>
    Public Hand As Integer() = New Integer(4) {}
    Public SelectedSlot As Integer = -1
    Public IsHoldAllowed As Boolean = False
    Public IsRoundOver As Boolean = True
    ''' <summary>
    ''' Image index 0 to 7 used for the card back. The default 4 matches the label "Deck 5" under
    ''' the Deck n to n - 1 mapping in UpdateDeckLabels.
    ''' </summary>
    Public CardBackIndex As Integer = 4
    ''' <summary>
    ''' Pause in seconds between animation steps, passed to WaitSeconds.
    ''' </summary>
    Public AnimationDelay As Single = 0.1F
    ''' <summary>
    ''' Each preset flag replaces the random deal with a fixed hand after the deal loop has run. If
    ''' several are set, the later If blocks overwrite Hand, so the last set flag in source order
    ''' decides the hand.
    ''' </summary>
    Public UsePresetRoyalFlush As Boolean = False
    Public UsePresetStraightFlush As Boolean = False
    Public UsePresetStraight As Boolean = False
    Public UsePresetFlush As Boolean = False
    Public UsePresetThreeOfAKind As Boolean = False
    Public UsePresetFourOfAKind As Boolean = False
    Public UsePresetFullHouse As Boolean = False
    Public UsePresetTwoPair As Boolean = False
    Public UsePresetPairOfAces As Boolean = False
    Public UsePresetAceLowStraight As Boolean = False

    Public Sub ToggleHold(ByVal holdLabel As Object)
        ' Clicks toggle HOLD only while IsHoldAllowed is true. At any other time the label stays
        ' as it is.
        If IsHoldAllowed Then
            ' Any text other than HOLD, blank included, becomes HOLD, and HOLD becomes blank. The
            ' draw step tests for exactly the text HOLD, so no other text keeps a card.
            If CType(holdLabel, Label).Text <> "HOLD" Then
                CType(holdLabel, Label).Text = "HOLD"
            Else
                CType(holdLabel, Label).Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows image indices 55 to 59. Under the rank tables in PlayRound these are ten, jack, queen,
    ''' king and ace of the band above 46, the same five values as the royal flush preset.
    ''' </summary>
    Public Sub DrawHandImages(ByVal card1 As Object, ByVal card2 As Object, ByVal card3 As Object, ByVal card4 As Object, ByVal card5 As Object, ByVal images As Object)
        CType(card1, Control).BackgroundImage = CType(images, ImageList).Images(55)
        CType(card2, Control).BackgroundImage = CType(images, ImageList).Images(56)
        CType(card3, Control).BackgroundImage = CType(images, ImageList).Images(57)
        CType(card4, Control).BackgroundImage = CType(images, ImageList).Images(58)
        CType(card5, Control).BackgroundImage = CType(images, ImageList).Images(59)
    End Sub

    ''' <summary>
    ''' Busy-waits and calls Application.DoEvents on each pass, so the form repaints and handles
    ''' clicks during the pause. A second PlayRound call can therefore run inside this loop, which
    ''' is why the deal label is blanked first. The test uses Now, so the pause is only as precise
    ''' as the system clock.
    ''' </summary>
    Public Sub WaitSeconds(ByVal seconds As Double)
        Dim endTime As Date = Now.AddSeconds(seconds)
        Do Until Now > endTime
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Every control arrives as Object and is cast with CType, so callers must pass Labels for the
    ''' hold, deal, message, win, credit and result parameters, Controls for the cards and an
    ''' ImageList for images. Any other label text leaves the method without effect.
    ''' </summary>
    Public Sub PlayRound(ByVal card1 As Object, ByVal card2 As Object, ByVal card3 As Object, ByVal card4 As Object, ByVal card5 As Object, ByVal images As Object, ByVal hold1 As Object, ByVal hold2 As Object, ByVal hold3 As Object, ByVal hold4 As Object, ByVal hold5 As Object, ByVal dealLabel As Object, ByVal messageLabel As Object, ByVal winLabel As Object, ByVal creditLabel As Object, ByVal resultLabel As Object)
        Dim card As Integer
        Dim deckSlot, handSlot, dealSlot, checkSlot As Integer
        Dim heldCount, drawCount As Integer
        Dim newCards As Integer()
        Dim cardIndex, deckPos, slot As Integer
        Dim slot1Drawn, slot2Drawn, slot3Drawn, slot4Drawn, slot5Drawn As Boolean
        Dim hasAce, highPairs, threeOfKind, fourOfKind, fullHouse, straight, flush, straightFlush, royalFlush, pairs As Integer
        Dim cardValues, suits As String()
        Dim suitIndex, countIndex, rankIndex As Integer
        Dim clubs, diamonds, hearts, spades As Integer
        Dim twos, threes, fours, fives, sixes, sevens, eights, nines, tens, jacks, queens, kings, aces As String
        Dim twoCount, threeCount, fourCount, fiveCount, sixCount, sevenCount, eightCount, nineCount, tenCount, jackCount, queenCount, kingCount, aceCount As Integer
        Dim lowRanks, highRanks As Integer()
        Dim handName As String
        Dim payout As Integer
        Dim cashValue As Double
        Dim cashText As String
        Dim coin As Integer

        ' The deal label holds the round state. "Deal" starts a new hand and "Draw" runs the draw.
        ' It is blanked while cards animate, so a click then does nothing.
        If CType(dealLabel, Label).Text = "Deal" Then
            ' A deal needs a nonzero bet. The bet is set to 0 again when the draw ends, so each
            ' hand needs a new bet first.
            If Accounting.Credits.Bet = 0 Then
                Exit Sub
            End If
            CType(resultLabel, Label).Text = ""
            CType(resultLabel, Control).Refresh()
            IsRoundOver = False
            CType(winLabel, Label).Text = ""
            CType(winLabel, Control).Refresh()
            Application.DoEvents()
            ' WaitToComplete blocks until the shuffle sound ends, so the card backs appear only
            ' after it.
            My.Computer.Audio.Play(My.Resources.ShuffleSound, AudioPlayMode.WaitToComplete)
            CType(dealLabel, Label).Text = ""
            CType(hold1, Label).Text = ""
            CType(hold2, Label).Text = ""
            CType(hold3, Label).Text = ""
            CType(hold4, Label).Text = ""
            CType(hold5, Label).Text = ""
            ' All five cards flip to the current back one by one before any face is shown.
            CType(card1, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            WaitSeconds(AnimationDelay)
            CType(card2, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            WaitSeconds(AnimationDelay)
            CType(card3, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            WaitSeconds(AnimationDelay)
            CType(card4, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            WaitSeconds(AnimationDelay)
            CType(card5, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            WaitSeconds(AnimationDelay)

            ' Fills the whole Deck with 99, which lies outside 8 to 59, so cards from the last
            ' round no longer block a draw.
            For deckSlot = 0 To 52
                Deck(deckSlot) = 99
            Next
            DeckIndex = 0
            For handSlot = 0 To 4
                Hand(handSlot) = 99
            Next
            ' Rnd returns values in [0,1), so Int(Rnd() * 52) is 0 to 51 and the value is 8 to 59.
            ' A value already in Hand jumps back to DealAgain and rolls again, so the five dealt
            ' cards are distinct.
            For dealSlot = 0 To 4
DealAgain:
                Randomize()
                ' Rnd() is in [0,1), so Int gives 0 to 51 and the card value is 8 to 59. Values 0
                ' to 7 are the card-back images chosen by CardBackIndex.
                card = CInt(Int(Rnd() * 52) + 8)
                For checkSlot = 0 To 4
                    If card = Hand(checkSlot) Then
                        GoTo DealAgain
                    End If
                Next
                Hand(dealSlot) = card
                ' Records each dealt card in Deck, so the draw cannot hand out a card already
                ' dealt this round.
                Deck(DeckIndex) = card
                DeckIndex += 1
            Next

            If UsePresetRoyalFlush Then
                Hand(0) = 55
                Hand(1) = 56
                Hand(2) = 57
                Hand(3) = 58
                Hand(4) = 59
            End If
            If UsePresetStraightFlush Then
                Hand(0) = 8
                Hand(1) = 9
                Hand(2) = 10
                Hand(3) = 11
                Hand(4) = 12
            End If
            ' Traced through the rank tables: 8 two, 22 three, 49 four, 11 five and 38 six, from
            ' three different suit bands, so the hand scores as a straight but not a flush.
            If UsePresetStraight Then
                Hand(0) = 8
                Hand(1) = 22
                Hand(2) = 49
                Hand(3) = 11
                Hand(4) = 38
            End If
            If UsePresetFlush Then
                Hand(0) = 8
                Hand(1) = 11
                Hand(2) = 13
                Hand(3) = 15
                Hand(4) = 17
            End If
            If UsePresetThreeOfAKind Then
                Hand(0) = 8
                Hand(1) = 22
                Hand(2) = 21
                Hand(3) = 11
                Hand(4) = 34
            End If
            If UsePresetFourOfAKind Then
                Hand(0) = 8
                Hand(1) = 22
                Hand(2) = 21
                Hand(3) = 47
                Hand(4) = 34
            End If
            ' 33, 46 and 59 are aces and 45 and 58 are kings, so aceCount is 3 and kingCount is 2,
            ' giving pairs 1 and threeOfKind 1, which is a full house.
            If UsePresetFullHouse Then
                Hand(0) = 33
                Hand(1) = 46
                Hand(2) = 59
                Hand(3) = 45
                Hand(4) = 58
            End If
            If UsePresetTwoPair Then
                Hand(0) = 33
                Hand(1) = 46
                Hand(2) = 56
                Hand(3) = 45
                Hand(4) = 58
            End If
            If UsePresetPairOfAces Then
                Hand(0) = 33
                Hand(1) = 46
                Hand(2) = 50
                Hand(3) = 42
                Hand(4) = 52
            End If
            ' 36 four, 47 two, 35 three, 50 five and 46 ace. highRanks gives 11, 13, 12, 10 and
            ' 14, which sort to 10 through 14, so only the highRanks test finds this straight.
            If UsePresetAceLowStraight Then
                Hand(0) = 36
                Hand(1) = 47
                Hand(2) = 35
                Hand(3) = 50
                Hand(4) = 46
            End If

            ' The Tag of each card control gets the card value. Scoring reads the Tags, not Hand,
            ' because drawn cards are only written to the controls.
            CType(card1, Control).BackgroundImage = CType(images, ImageList).Images(Hand(0))
            CType(card1, Control).Refresh()
            WaitSeconds(AnimationDelay)
            CType(card1, Control).Tag = Hand(0)
            My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
            WaitSeconds(AnimationDelay)
            CType(card2, Control).BackgroundImage = CType(images, ImageList).Images(Hand(1))
            CType(card2, Control).Refresh()
            CType(card2, Control).Tag = Hand(1)
            My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
            WaitSeconds(AnimationDelay)
            CType(card3, Control).BackgroundImage = CType(images, ImageList).Images(Hand(2))
            CType(card3, Control).Refresh()
            CType(card3, Control).Tag = Hand(2)
            My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
            WaitSeconds(AnimationDelay)
            CType(card4, Control).BackgroundImage = CType(images, ImageList).Images(Hand(3))
            CType(card4, Control).Refresh()
            CType(card4, Control).Tag = Hand(3)
            My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
            WaitSeconds(AnimationDelay)
            CType(card5, Control).BackgroundImage = CType(images, ImageList).Images(Hand(4))
            CType(card5, Control).Refresh()
            CType(card5, Control).Tag = Hand(4)
            My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
            WaitSeconds(AnimationDelay)
            ' Stops any card sound still playing in the background before the player picks holds.
            My.Computer.Audio.Stop()
            CType(dealLabel, Label).Text = "Draw"
            ' Hold toggling is allowed only between the deal and the draw. It is cleared again
            ' when the draw starts.
            IsHoldAllowed = True
        ElseIf CType(dealLabel, Label).Text = "Draw" Then
            ' Blanks the deal label and turns off hold toggling first, so clicks during the draw
            ' animation change neither the round nor the hold labels.
            CType(dealLabel, Label).Text = ""
            IsHoldAllowed = False
            ' heldCount is a local that starts at 0 on each call, so it counts only the labels
            ' that read HOLD now.
            If CType(hold1, Label).Text = "HOLD" Then
                heldCount += 1
            End If
            If CType(hold2, Label).Text = "HOLD" Then
                heldCount += 1
            End If
            If CType(hold3, Label).Text = "HOLD" Then
                heldCount += 1
            End If
            If CType(hold4, Label).Text = "HOLD" Then
                heldCount += 1
            End If
            If CType(hold5, Label).Text = "HOLD" Then
                heldCount += 1
            End If
            drawCount = 5 - heldCount
            ' drawCount - 1 is the upper bound. With all five held, drawCount is 0 and this makes
            ' an empty array, so both loops over newCards run zero times and the hand is scored as
            ' dealt.
            newCards = New Integer(drawCount - 1) {}
            For cardIndex = 0 To drawCount - 1
DrawAgain:
                Randomize()
                card = CInt(Int(Rnd() * 52) + 8)
                ' Checks the whole Deck, whose used slots hold this round's deal and the cards
                ' drawn so far, while unused slots still hold 99. A new card must differ from all
                ' of them.
                For deckPos = 0 To UBound(Deck, 1)
                    If card = Deck(deckPos) Then
                        GoTo DrawAgain
                    End If
                Next
                newCards(cardIndex) = card
                Deck(DeckIndex) = card
                DeckIndex += 1
            Next

            slot1Drawn = False
            slot2Drawn = False
            slot3Drawn = False
            slot4Drawn = False
            slot5Drawn = False
            ' Flips every card that is not held to its back before new faces are dealt out.
            If CType(hold1, Label).Text <> "HOLD" Then
                CType(card1, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            End If
            If CType(hold2, Label).Text <> "HOLD" Then
                CType(card2, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            End If
            If CType(hold3, Label).Text <> "HOLD" Then
                CType(card3, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            End If
            If CType(hold4, Label).Text <> "HOLD" Then
                CType(card4, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            End If
            If CType(hold5, Label).Text <> "HOLD" Then
                CType(card5, Control).BackgroundImage = CType(images, ImageList).Images(CardBackIndex)
            End If

            ' Each new card goes to the leftmost slot that is neither held nor already filled, and
            ' that slot's label becomes DRAW. The number of open slots equals drawCount, so each
            ' card finds a slot. With holds on slots 1 and 3, three new cards fill slots 2, 4 and
            ' 5 in that order.
            For slot = 0 To UBound(newCards, 1)
                If Not slot1Drawn AndAlso CType(hold1, Label).Text <> "HOLD" Then
                    CType(hold1, Label).Text = "DRAW"
                    slot1Drawn = True
                    CType(card1, Control).BackgroundImage = CType(images, ImageList).Images(newCards(slot))
                    CType(card1, Control).Tag = newCards(slot)
                    CType(card1, Control).Refresh()
                    My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
                    WaitSeconds(AnimationDelay)
                ElseIf Not slot2Drawn AndAlso CType(hold2, Label).Text <> "HOLD" Then
                    CType(hold2, Label).Text = "DRAW"
                    slot2Drawn = True
                    CType(card2, Control).BackgroundImage = CType(images, ImageList).Images(newCards(slot))
                    CType(card2, Control).Tag = newCards(slot)
                    CType(card2, Control).Refresh()
                    My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
                    WaitSeconds(AnimationDelay)
                ElseIf Not slot3Drawn AndAlso CType(hold3, Label).Text <> "HOLD" Then
                    CType(hold3, Label).Text = "DRAW"
                    slot3Drawn = True
                    CType(card3, Control).BackgroundImage = CType(images, ImageList).Images(newCards(slot))
                    CType(card3, Control).Tag = newCards(slot)
                    CType(card3, Control).Refresh()
                    My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
                    WaitSeconds(AnimationDelay)
                ElseIf Not slot4Drawn AndAlso CType(hold4, Label).Text <> "HOLD" Then
                    CType(hold4, Label).Text = "DRAW"
                    slot4Drawn = True
                    CType(card4, Control).BackgroundImage = CType(images, ImageList).Images(newCards(slot))
                    CType(card4, Control).Tag = newCards(slot)
                    CType(card4, Control).Refresh()
                    My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
                    WaitSeconds(AnimationDelay)
                ElseIf Not slot5Drawn AndAlso CType(hold5, Label).Text <> "HOLD" Then
                    CType(hold5, Label).Text = "DRAW"
                    slot5Drawn = True
                    CType(card5, Control).BackgroundImage = CType(images, ImageList).Images(newCards(slot))
                    CType(card5, Control).Tag = newCards(slot)
                    CType(card5, Control).Refresh()
                    My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.Background)
                    WaitSeconds(AnimationDelay)
                End If
            Next
            WaitSeconds(AnimationDelay)
            My.Computer.Audio.Stop()

            ' The flags are 0 or 1, except pairs and highPairs, which count ranks. They are reset
            ' on every draw because these are locals used only in this branch.
            hasAce = 0
            highPairs = 0
            threeOfKind = 0
            fourOfKind = 0
            fullHouse = 0
            straight = 0
            flush = 0
            straightFlush = 0
            royalFlush = 0
            pairs = 0
            cardValues = New String(4) {}
            cardValues(0) = CStr(CType(card1, Control).Tag)
            cardValues(1) = CStr(CType(card2, Control).Tag)
            cardValues(2) = CStr(CType(card3, Control).Tag)
            cardValues(3) = CStr(CType(card4, Control).Tag)
            cardValues(4) = CStr(CType(card5, Control).Tag)
            suits = New String(4) {}
            ' The value bands are 8 to 20, 21 to 33, 34 to 46 and 47 to 59, 13 values each. Each
            ' later test overwrites the earlier letter, so 30 is first set to C and then to D.
            For suitIndex = 0 To 4
                If CInt(cardValues(suitIndex)) > 7 Then
                    suits(suitIndex) = "C"
                End If
                If CInt(cardValues(suitIndex)) > 20 Then
                    suits(suitIndex) = "D"
                End If
                If CInt(cardValues(suitIndex)) > 33 Then
                    suits(suitIndex) = "H"
                End If
                If CInt(cardValues(suitIndex)) > 46 Then
                    suits(suitIndex) = "S"
                End If
            Next

            clubs = 0
            diamonds = 0
            hearts = 0
            spades = 0
            For countIndex = 0 To 4
                If suits(countIndex) = "C" Then
                    clubs += 1
                End If
                If suits(countIndex) = "D" Then
                    diamonds += 1
                End If
                If suits(countIndex) = "H" Then
                    hearts += 1
                End If
                If suits(countIndex) = "S" Then
                    spades += 1
                End If
            Next
            ' A flush needs all five cards in one suit band.
            If clubs = 5 Then
                flush = 1
            End If
            If diamonds = 5 Then
                flush = 1
            End If
            If hearts = 5 Then
                flush = 1
            End If
            If spades = 5 Then
                flush = 1
            End If

            ' Each rank lists four values 13 apart, one from each suit band. The spaces around the
            ' search value make InStr match whole numbers only: " 8 " is found in the twos list
            ' but not inside " 48 ".
            twos = " 8 21 34 47 "
            threes = " 9 22 35 48 "
            fours = " 10 23 36 49 "
            fives = " 11 24 37 50 "
            sixes = " 12 25 38 51 "
            sevens = " 13 26 39 52 "
            eights = " 14 27 40 53 "
            nines = " 15 28 41 54 "
            tens = " 16 29 42 55 "
            jacks = " 17 30 43 56 "
            queens = " 18 31 44 57 "
            kings = " 19 32 45 58 "
            aces = " 20 33 46 59 "
            twoCount = 0
            threeCount = 0
            fourCount = 0
            fiveCount = 0
            sixCount = 0
            sevenCount = 0
            eightCount = 0
            nineCount = 0
            tenCount = 0
            jackCount = 0
            queenCount = 0
            kingCount = 0
            aceCount = 0
            ' Scores run backwards: two is 13, three 12, down to king 2. Ace is 1 in lowRanks and
            ' 14 in highRanks, so the two arrays differ only for an ace.
            lowRanks = New Integer(4) {}
            highRanks = New Integer(4) {}
            For rankIndex = 0 To UBound(cardValues, 1)
                If InStr(twos, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    twoCount += 1
                    lowRanks(rankIndex) = 13
                    highRanks(rankIndex) = 13
                End If
                If InStr(threes, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    threeCount += 1
                    lowRanks(rankIndex) = 12
                    highRanks(rankIndex) = 12
                End If
                If InStr(fours, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    fourCount += 1
                    lowRanks(rankIndex) = 11
                    highRanks(rankIndex) = 11
                End If
                If InStr(fives, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    fiveCount += 1
                    lowRanks(rankIndex) = 10
                    highRanks(rankIndex) = 10
                End If
                If InStr(sixes, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    sixCount += 1
                    lowRanks(rankIndex) = 9
                    highRanks(rankIndex) = 9
                End If
                If InStr(sevens, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    sevenCount += 1
                    lowRanks(rankIndex) = 8
                    highRanks(rankIndex) = 8
                End If
                If InStr(eights, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    eightCount += 1
                    lowRanks(rankIndex) = 7
                    highRanks(rankIndex) = 7
                End If
                If InStr(nines, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    nineCount += 1
                    lowRanks(rankIndex) = 6
                    highRanks(rankIndex) = 6
                End If
                If InStr(tens, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    tenCount += 1
                    lowRanks(rankIndex) = 5
                    highRanks(rankIndex) = 5
                End If
                If InStr(jacks, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    jackCount += 1
                    lowRanks(rankIndex) = 4
                    highRanks(rankIndex) = 4
                End If
                If InStr(queens, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    queenCount += 1
                    lowRanks(rankIndex) = 3
                    highRanks(rankIndex) = 3
                End If
                If InStr(kings, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    kingCount += 1
                    lowRanks(rankIndex) = 2
                    highRanks(rankIndex) = 2
                End If
                If InStr(aces, " " & cardValues(rankIndex) & " ", CompareMethod.Binary) <> 0 Then
                    aceCount += 1
                    lowRanks(rankIndex) = 1
                    highRanks(rankIndex) = 14
                End If
            Next
            ' Sorting ascending lets the straight tests compare neighbours only.
            Array.Sort(lowRanks)
            Array.Sort(highRanks)

            If lowRanks(0) = 1 Then
                hasAce = 1
            End If
            ' Five values that rise by exactly 1 form a straight, and any repeated rank fails
            ' because neighbours are then equal. A-K-Q-J-10 gives lowRanks 1 to 5 and K-Q-J-10-9
            ' gives 2 to 6. A-2-3-4-5 gives highRanks 10 to 14 but lowRanks 1, 10, 11, 12, 13, so
            ' each arrangement needs its own test.
            If lowRanks(1) = lowRanks(0) + 1 And lowRanks(2) = lowRanks(1) + 1 And lowRanks(3) = lowRanks(2) + 1 And lowRanks(4) = lowRanks(3) + 1 Then
                straight = 1
            End If
            If highRanks(1) = highRanks(0) + 1 And highRanks(2) = highRanks(1) + 1 And highRanks(3) = highRanks(2) + 1 And highRanks(4) = highRanks(3) + 1 Then
                straight = 1
            End If

            ' For each rank, exactly 2 cards add one to pairs, 3 set threeOfKind and 4 set
            ' fourOfKind. For two up to ten a pair adds only to pairs. From jack upward it also
            ' adds to highPairs, the only pair that pays alone.
            If twoCount = 2 Then
                pairs += 1
            End If
            If twoCount = 3 Then
                threeOfKind = 1
            End If
            If twoCount = 4 Then
                fourOfKind = 1
            End If
            If threeCount = 2 Then
                pairs += 1
            End If
            If threeCount = 3 Then
                threeOfKind = 1
            End If
            If threeCount = 4 Then
                fourOfKind = 1
            End If
            If fourCount = 2 Then
                pairs += 1
            End If
            If fourCount = 3 Then
                threeOfKind = 1
            End If
            If fourCount = 4 Then
                fourOfKind = 1
            End If
            If fiveCount = 2 Then
                pairs += 1
            End If
            If fiveCount = 3 Then
                threeOfKind = 1
            End If
            If fiveCount = 4 Then
                fourOfKind = 1
            End If
            If sixCount = 2 Then
                pairs += 1
            End If
            If sixCount = 3 Then
                threeOfKind = 1
            End If
            If sixCount = 4 Then
                fourOfKind = 1
            End If
            If sevenCount = 2 Then
                pairs += 1
            End If
            If sevenCount = 3 Then
                threeOfKind = 1
            End If
            If sevenCount = 4 Then
                fourOfKind = 1
            End If
            If eightCount = 2 Then
                pairs += 1
            End If
            If eightCount = 3 Then
                threeOfKind = 1
            End If
            If eightCount = 4 Then
                fourOfKind = 1
            End If
            If nineCount = 2 Then
                pairs += 1
            End If
            If nineCount = 3 Then
                threeOfKind = 1
            End If
            If nineCount = 4 Then
                fourOfKind = 1
            End If
            If tenCount = 2 Then
                pairs += 1
            End If
            If tenCount = 3 Then
                threeOfKind = 1
            End If
            If tenCount = 4 Then
                fourOfKind = 1
            End If
            If jackCount = 2 Then
                highPairs += 1
            End If
            If jackCount = 2 Then
                pairs += 1
            End If
            If jackCount = 3 Then
                threeOfKind = 1
            End If
            If jackCount = 4 Then
                fourOfKind = 1
            End If
            If queenCount = 2 Then
                highPairs += 1
            End If
            If queenCount = 2 Then
                pairs += 1
            End If
            If queenCount = 3 Then
                threeOfKind = 1
            End If
            If queenCount = 4 Then
                fourOfKind = 1
            End If
            If kingCount = 2 Then
                highPairs += 1
            End If
            If kingCount = 2 Then
                pairs += 1
            End If
            If kingCount = 3 Then
                threeOfKind = 1
            End If
            If kingCount = 4 Then
                fourOfKind = 1
            End If
            If aceCount = 2 Then
                highPairs += 1
            End If
            If aceCount = 2 Then
                pairs += 1
            End If
            If aceCount = 3 Then
                threeOfKind = 1
            End If
            If aceCount = 4 Then
                fourOfKind = 1
            End If

            handName = ""
            ' In five cards, one rank with exactly two and another with exactly three can only be
            ' a full house.
            If pairs = 1 And threeOfKind = 1 Then
                fullHouse = 1
            End If
            payout = 0
            ' hasAce only records that some ace is present, which the wheel A-2-3-4-5 has too. Only
            ' A-K-Q-J-10 sorts lowRanks to 1 to 5, so the royal also needs lowRanks(4) = 5.
            If hasAce = 1 And lowRanks(4) = 5 And straight = 1 And flush = 1 Then
                royalFlush = 1
            End If
            ' Also set for a royal flush, but royalFlush is tested first below, so the royal
            ' payout wins.
            If straight = 1 And flush = 1 Then
                straightFlush = 1
            End If

            ' The first true test sets the payout as Bet times the multiplier. A straight and four
            ' of a kind, or a flush and a full house, cannot occur in one hand, so the order
            ' between them does not change the result. A lone pair below jack matches no branch
            ' and pays 0.
            If royalFlush = 1 Then
                ' Bet 4 pays 4 * 250 = 1000. Bet 5 is set to a flat 4000 instead of 1250.
                payout = Accounting.Credits.Bet * 250
                If Accounting.Credits.Bet = 5 Then
                    payout = 4000
                End If
                handName = "Royal Flush!!!"
            ElseIf straightFlush = 1 Then
                payout = Accounting.Credits.Bet * 50
                handName = "Strait Flush!!!"
            ElseIf straight = 1 Then
                payout = Accounting.Credits.Bet * 4
                handName = "Strait!"
            ElseIf flush = 1 Then
                payout = Accounting.Credits.Bet * 6
                handName = "Flush!"
            ElseIf fourOfKind = 1 Then
                payout = Accounting.Credits.Bet * 25
                handName = "4 of a kind!"
            ElseIf fullHouse = 1 Then
                payout = Accounting.Credits.Bet * 9
                handName = "Full house!"
            ElseIf threeOfKind = 1 Then
                payout = Accounting.Credits.Bet * 3
                handName = "3 of a kind!"
            ElseIf pairs = 2 Then
                payout = Accounting.Credits.Bet * 2
                handName = "2 Pair!"
            ElseIf highPairs = 1 Then
                payout = Accounting.Credits.Bet * 1
                handName = "Pair!"
            End If
            CType(resultLabel, Label).Text = handName

            If Accounting.Credits.Mode = Accounting.Credits.CashMode Then
                If payout <> 0 Then
                    ' Each credit is shown as 0.25 of currency in the current culture's format. A
                    ' full house on bet 3 pays 27 credits, shown as 6.75.
                    cashValue = payout * 0.25
                    cashText = cashValue.ToString("C")
                    CType(winLabel, Label).Text = cashText & " won"
                Else
                    CType(winLabel, Label).Text = "$0.00 won"
                End If
            Else
                If payout <> 0 Then
                    CType(winLabel, Label).Text = CStr(payout) & " credits won"
                Else
                    CType(winLabel, Label).Text = "0 credits won"
                End If
            End If

            If payout <> 0 Then
                ' Adds the payout one credit at a time, with a 0.07-second pause and a coin sound
                ' each, so 20 credits take about 1.4 seconds while the credit label counts up.
                For coin = 0 To payout - 1
                    Accounting.Credits.AddCredits(1, creditLabel)
                    WaitSeconds(0.07)
                    My.Computer.Audio.Play(My.Resources.CoinSound, AudioPlayMode.Background)
                Next
            End If
            ' Returns the deal label to Deal and clears the bet, so the next click starts a new
            ' hand only after a new bet.
            CType(dealLabel, Label).Text = "Deal"
            CType(messageLabel, Label).Text = ""
            IsHoldAllowed = False
            IsRoundOver = True
            Accounting.Credits.Bet = 0
        End If
    End Sub

    ''' <summary>
    ''' The label cycles from Deck 1 through Deck 8 and back to Deck 1. The new label "Deck n" sets
    ''' CardBackIndex to n - 1. Any other text leaves both unchanged.
    ''' </summary>
    Public Sub UpdateDeckLabels(ByVal deckLabel As Object)
        If CType(deckLabel, Label).Text = "Deck 1" Then
            CType(deckLabel, Label).Text = "Deck 2"
            CardBackIndex = 1
        ElseIf CType(deckLabel, Label).Text = "Deck 2" Then
            CType(deckLabel, Label).Text = "Deck 3"
            CardBackIndex = 2
        ElseIf CType(deckLabel, Label).Text = "Deck 3" Then
            CType(deckLabel, Label).Text = "Deck 4"
            CardBackIndex = 3
        ElseIf CType(deckLabel, Label).Text = "Deck 4" Then
            CType(deckLabel, Label).Text = "Deck 5"
            CardBackIndex = 4
        ElseIf CType(deckLabel, Label).Text = "Deck 5" Then
            CType(deckLabel, Label).Text = "Deck 6"
            CardBackIndex = 5
        ElseIf CType(deckLabel, Label).Text = "Deck 6" Then
            CType(deckLabel, Label).Text = "Deck 7"
            CardBackIndex = 6
        ElseIf CType(deckLabel, Label).Text = "Deck 7" Then
            CType(deckLabel, Label).Text = "Deck 8"
            CardBackIndex = 7
        ElseIf CType(deckLabel, Label).Text = "Deck 8" Then
            CType(deckLabel, Label).Text = "Deck 1"
            CardBackIndex = 0
        End If
    End Sub
End Module
End Namespace

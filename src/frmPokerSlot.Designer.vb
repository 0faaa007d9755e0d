Partial Class frmPokerSlot
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.imlCards = New System.Windows.Forms.ImageList(Me.components)
        Me.picCard1 = New System.Windows.Forms.PictureBox
        Me.picCard2 = New System.Windows.Forms.PictureBox
        Me.picCard3 = New System.Windows.Forms.PictureBox
        Me.picCard4 = New System.Windows.Forms.PictureBox
        Me.picCard5 = New System.Windows.Forms.PictureBox
        Me.lblHold1 = New System.Windows.Forms.Label
        Me.lblHold2 = New System.Windows.Forms.Label
        Me.lblHold3 = New System.Windows.Forms.Label
        Me.lblHold4 = New System.Windows.Forms.Label
        Me.lblHold5 = New System.Windows.Forms.Label
        Me.lblDeal = New System.Windows.Forms.Label
        Me.lblDeck = New System.Windows.Forms.Label
        Me.lblCoin = New System.Windows.Forms.Label
        Me.lblBet = New System.Windows.Forms.Label
        Me.lblCash = New System.Windows.Forms.Label
        Me.lblCredits = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lblWin = New System.Windows.Forms.Label
        Me.lblResult = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'imlCards
        '
        Me.imlCards.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlCards.ImageSize = New System.Drawing.Size(71, 96)
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.Black
        Me.lblResult.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(20, 10)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(470, 30)
        Me.lblResult.TabIndex = 0
        Me.lblResult.Text = ""
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCard1
        '
        Me.picCard1.BackColor = System.Drawing.Color.White
        Me.picCard1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCard1.Location = New System.Drawing.Point(20, 50)
        Me.picCard1.Name = "picCard1"
        Me.picCard1.Size = New System.Drawing.Size(90, 120)
        Me.picCard1.TabIndex = 1
        Me.picCard1.TabStop = False
        '
        'lblHold1
        '
        Me.lblHold1.BackColor = System.Drawing.Color.Black
        Me.lblHold1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHold1.ForeColor = System.Drawing.Color.White
        Me.lblHold1.Location = New System.Drawing.Point(20, 175)
        Me.lblHold1.Name = "lblHold1"
        Me.lblHold1.Size = New System.Drawing.Size(90, 25)
        Me.lblHold1.TabIndex = 2
        Me.lblHold1.Text = ""
        Me.lblHold1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCard2
        '
        Me.picCard2.BackColor = System.Drawing.Color.White
        Me.picCard2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCard2.Location = New System.Drawing.Point(115, 50)
        Me.picCard2.Name = "picCard2"
        Me.picCard2.Size = New System.Drawing.Size(90, 120)
        Me.picCard2.TabIndex = 3
        Me.picCard2.TabStop = False
        '
        'lblHold2
        '
        Me.lblHold2.BackColor = System.Drawing.Color.Black
        Me.lblHold2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHold2.ForeColor = System.Drawing.Color.White
        Me.lblHold2.Location = New System.Drawing.Point(115, 175)
        Me.lblHold2.Name = "lblHold2"
        Me.lblHold2.Size = New System.Drawing.Size(90, 25)
        Me.lblHold2.TabIndex = 4
        Me.lblHold2.Text = ""
        Me.lblHold2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCard3
        '
        Me.picCard3.BackColor = System.Drawing.Color.White
        Me.picCard3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCard3.Location = New System.Drawing.Point(210, 50)
        Me.picCard3.Name = "picCard3"
        Me.picCard3.Size = New System.Drawing.Size(90, 120)
        Me.picCard3.TabIndex = 5
        Me.picCard3.TabStop = False
        '
        'lblHold3
        '
        Me.lblHold3.BackColor = System.Drawing.Color.Black
        Me.lblHold3.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHold3.ForeColor = System.Drawing.Color.White
        Me.lblHold3.Location = New System.Drawing.Point(210, 175)
        Me.lblHold3.Name = "lblHold3"
        Me.lblHold3.Size = New System.Drawing.Size(90, 25)
        Me.lblHold3.TabIndex = 6
        Me.lblHold3.Text = ""
        Me.lblHold3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCard4
        '
        Me.picCard4.BackColor = System.Drawing.Color.White
        Me.picCard4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCard4.Location = New System.Drawing.Point(305, 50)
        Me.picCard4.Name = "picCard4"
        Me.picCard4.Size = New System.Drawing.Size(90, 120)
        Me.picCard4.TabIndex = 7
        Me.picCard4.TabStop = False
        '
        'lblHold4
        '
        Me.lblHold4.BackColor = System.Drawing.Color.Black
        Me.lblHold4.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHold4.ForeColor = System.Drawing.Color.White
        Me.lblHold4.Location = New System.Drawing.Point(305, 175)
        Me.lblHold4.Name = "lblHold4"
        Me.lblHold4.Size = New System.Drawing.Size(90, 25)
        Me.lblHold4.TabIndex = 8
        Me.lblHold4.Text = ""
        Me.lblHold4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCard5
        '
        Me.picCard5.BackColor = System.Drawing.Color.White
        Me.picCard5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCard5.Location = New System.Drawing.Point(400, 50)
        Me.picCard5.Name = "picCard5"
        Me.picCard5.Size = New System.Drawing.Size(90, 120)
        Me.picCard5.TabIndex = 9
        Me.picCard5.TabStop = False
        '
        'lblHold5
        '
        Me.lblHold5.BackColor = System.Drawing.Color.Black
        Me.lblHold5.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHold5.ForeColor = System.Drawing.Color.White
        Me.lblHold5.Location = New System.Drawing.Point(400, 175)
        Me.lblHold5.Name = "lblHold5"
        Me.lblHold5.Size = New System.Drawing.Size(90, 25)
        Me.lblHold5.TabIndex = 10
        Me.lblHold5.Text = ""
        Me.lblHold5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWin
        '
        Me.lblWin.BackColor = System.Drawing.Color.Black
        Me.lblWin.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWin.ForeColor = System.Drawing.Color.White
        Me.lblWin.Location = New System.Drawing.Point(20, 210)
        Me.lblWin.Name = "lblWin"
        Me.lblWin.Size = New System.Drawing.Size(230, 30)
        Me.lblWin.TabIndex = 11
        Me.lblWin.Text = ""
        Me.lblWin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Black
        Me.lblMessage.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.White
        Me.lblMessage.Location = New System.Drawing.Point(260, 210)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(230, 30)
        Me.lblMessage.TabIndex = 12
        Me.lblMessage.Text = ""
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCredits
        '
        Me.lblCredits.BackColor = System.Drawing.Color.Black
        Me.lblCredits.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredits.ForeColor = System.Drawing.Color.White
        Me.lblCredits.Location = New System.Drawing.Point(20, 250)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(230, 30)
        Me.lblCredits.TabIndex = 13
        Me.lblCredits.Text = "0 credits"
        Me.lblCredits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCash
        '
        Me.lblCash.BackColor = System.Drawing.Color.DarkRed
        Me.lblCash.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCash.ForeColor = System.Drawing.Color.White
        Me.lblCash.Location = New System.Drawing.Point(260, 250)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Size = New System.Drawing.Size(230, 30)
        Me.lblCash.TabIndex = 14
        Me.lblCash.Text = "Cash/Credits"
        Me.lblCash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCoin
        '
        Me.lblCoin.BackColor = System.Drawing.Color.DarkRed
        Me.lblCoin.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoin.ForeColor = System.Drawing.Color.White
        Me.lblCoin.Location = New System.Drawing.Point(20, 290)
        Me.lblCoin.Name = "lblCoin"
        Me.lblCoin.Size = New System.Drawing.Size(110, 40)
        Me.lblCoin.TabIndex = 15
        Me.lblCoin.Text = "Insert Coin"
        Me.lblCoin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBet
        '
        Me.lblBet.BackColor = System.Drawing.Color.DarkRed
        Me.lblBet.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBet.ForeColor = System.Drawing.Color.White
        Me.lblBet.Location = New System.Drawing.Point(140, 290)
        Me.lblBet.Name = "lblBet"
        Me.lblBet.Size = New System.Drawing.Size(110, 40)
        Me.lblBet.TabIndex = 16
        Me.lblBet.Text = "Bet One"
        Me.lblBet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeck
        '
        Me.lblDeck.BackColor = System.Drawing.Color.DarkRed
        Me.lblDeck.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeck.ForeColor = System.Drawing.Color.White
        Me.lblDeck.Location = New System.Drawing.Point(260, 290)
        Me.lblDeck.Name = "lblDeck"
        Me.lblDeck.Size = New System.Drawing.Size(110, 40)
        Me.lblDeck.TabIndex = 17
        Me.lblDeck.Text = "Deck 5"
        Me.lblDeck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeal
        '
        Me.lblDeal.BackColor = System.Drawing.Color.DarkRed
        Me.lblDeal.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeal.ForeColor = System.Drawing.Color.White
        Me.lblDeal.Location = New System.Drawing.Point(380, 290)
        Me.lblDeal.Name = "lblDeal"
        Me.lblDeal.Size = New System.Drawing.Size(110, 40)
        Me.lblDeal.TabIndex = 18
        Me.lblDeal.Text = "Deal"
        Me.lblDeal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPokerSlot
        '
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(510, 345)
        Me.Controls.Add(Me.picCard1)
        Me.Controls.Add(Me.picCard2)
        Me.Controls.Add(Me.picCard3)
        Me.Controls.Add(Me.picCard4)
        Me.Controls.Add(Me.picCard5)
        Me.Controls.Add(Me.lblHold1)
        Me.Controls.Add(Me.lblHold2)
        Me.Controls.Add(Me.lblHold3)
        Me.Controls.Add(Me.lblHold4)
        Me.Controls.Add(Me.lblHold5)
        Me.Controls.Add(Me.lblDeal)
        Me.Controls.Add(Me.lblDeck)
        Me.Controls.Add(Me.lblCoin)
        Me.Controls.Add(Me.lblBet)
        Me.Controls.Add(Me.lblCash)
        Me.Controls.Add(Me.lblCredits)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblWin)
        Me.Controls.Add(Me.lblResult)
        Me.Name = "frmPokerSlot"
        Me.Text = "Poker Slot"
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents imlCards As System.Windows.Forms.ImageList
    Friend WithEvents picCard1 As System.Windows.Forms.PictureBox
    Friend WithEvents picCard2 As System.Windows.Forms.PictureBox
    Friend WithEvents picCard3 As System.Windows.Forms.PictureBox
    Friend WithEvents picCard4 As System.Windows.Forms.PictureBox
    Friend WithEvents picCard5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHold1 As System.Windows.Forms.Label
    Friend WithEvents lblHold2 As System.Windows.Forms.Label
    Friend WithEvents lblHold3 As System.Windows.Forms.Label
    Friend WithEvents lblHold4 As System.Windows.Forms.Label
    Friend WithEvents lblHold5 As System.Windows.Forms.Label
    Friend WithEvents lblDeal As System.Windows.Forms.Label
    Friend WithEvents lblDeck As System.Windows.Forms.Label
    Friend WithEvents lblCoin As System.Windows.Forms.Label
    Friend WithEvents lblBet As System.Windows.Forms.Label
    Friend WithEvents lblCash As System.Windows.Forms.Label
    Friend WithEvents lblCredits As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblWin As System.Windows.Forms.Label
    Friend WithEvents lblResult As System.Windows.Forms.Label
End Class

Partial Class frmTrivaBoard
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblCategory1 As System.Windows.Forms.Label
    Friend WithEvents lblCategory2 As System.Windows.Forms.Label
    Friend WithEvents lblCategory3 As System.Windows.Forms.Label
    Friend WithEvents lblCategory4 As System.Windows.Forms.Label
    Friend WithEvents btnQ1 As System.Windows.Forms.Button
    Friend WithEvents btnQ2 As System.Windows.Forms.Button
    Friend WithEvents btnQ3 As System.Windows.Forms.Button
    Friend WithEvents btnQ4 As System.Windows.Forms.Button
    Friend WithEvents btnQ5 As System.Windows.Forms.Button
    Friend WithEvents btnQ6 As System.Windows.Forms.Button
    Friend WithEvents btnQ7 As System.Windows.Forms.Button
    Friend WithEvents btnQ8 As System.Windows.Forms.Button
    Friend WithEvents btnQ9 As System.Windows.Forms.Button
    Friend WithEvents btnQ10 As System.Windows.Forms.Button
    Friend WithEvents btnQ11 As System.Windows.Forms.Button
    Friend WithEvents btnQ12 As System.Windows.Forms.Button
    Friend WithEvents btnQ13 As System.Windows.Forms.Button
    Friend WithEvents btnQ14 As System.Windows.Forms.Button
    Friend WithEvents btnQ15 As System.Windows.Forms.Button
    Friend WithEvents btnQ16 As System.Windows.Forms.Button
    Friend WithEvents btnQ17 As System.Windows.Forms.Button
    Friend WithEvents btnQ18 As System.Windows.Forms.Button
    Friend WithEvents btnQ19 As System.Windows.Forms.Button
    Friend WithEvents btnQ20 As System.Windows.Forms.Button
    Friend WithEvents lblPlayer As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lblPlayerName As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

End Class

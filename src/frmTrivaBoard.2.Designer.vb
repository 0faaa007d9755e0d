Partial Class frmTrivaBoard
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
End Class

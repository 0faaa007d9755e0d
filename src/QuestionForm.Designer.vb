Partial Class QuestionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents radChoice1 As System.Windows.Forms.RadioButton
    Friend WithEvents radChoice2 As System.Windows.Forms.RadioButton
    Friend WithEvents radChoice3 As System.Windows.Forms.RadioButton
    Friend WithEvents radChoice4 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.radChoice1 = New System.Windows.Forms.RadioButton()
        Me.radChoice2 = New System.Windows.Forms.RadioButton()
        Me.radChoice3 = New System.Windows.Forms.RadioButton()
        Me.radChoice4 = New System.Windows.Forms.RadioButton()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblQuestion
        '
        Me.lblQuestion.BackColor = System.Drawing.Color.Red
        Me.lblQuestion.Font = New System.Drawing.Font("Bookman Old Style", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.ForeColor = System.Drawing.Color.White
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(416, 80)
        Me.lblQuestion.TabIndex = 0
        '
        'radChoice1
        '
        Me.radChoice1.BackColor = System.Drawing.Color.Red
        Me.radChoice1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radChoice1.ForeColor = System.Drawing.Color.White
        Me.radChoice1.Location = New System.Drawing.Point(32, 88)
        Me.radChoice1.Name = "radChoice1"
        Me.radChoice1.Size = New System.Drawing.Size(336, 48)
        Me.radChoice1.TabIndex = 1
        '
        'radChoice2
        '
        Me.radChoice2.BackColor = System.Drawing.Color.Red
        Me.radChoice2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radChoice2.ForeColor = System.Drawing.Color.White
        Me.radChoice2.Location = New System.Drawing.Point(32, 144)
        Me.radChoice2.Name = "radChoice2"
        Me.radChoice2.Size = New System.Drawing.Size(336, 48)
        Me.radChoice2.TabIndex = 2
        '
        'radChoice3
        '
        Me.radChoice3.BackColor = System.Drawing.Color.Red
        Me.radChoice3.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radChoice3.ForeColor = System.Drawing.Color.White
        Me.radChoice3.Location = New System.Drawing.Point(32, 200)
        Me.radChoice3.Name = "radChoice3"
        Me.radChoice3.Size = New System.Drawing.Size(336, 48)
        Me.radChoice3.TabIndex = 3
        '
        'radChoice4
        '
        Me.radChoice4.BackColor = System.Drawing.Color.Red
        Me.radChoice4.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radChoice4.ForeColor = System.Drawing.Color.White
        Me.radChoice4.Location = New System.Drawing.Point(32, 256)
        Me.radChoice4.Name = "radChoice4"
        Me.radChoice4.Size = New System.Drawing.Size(336, 48)
        Me.radChoice4.TabIndex = 4
        '
        'btnSubmit
        '
        Me.btnSubmit.BackColor = System.Drawing.Color.Red
        Me.btnSubmit.Font = New System.Drawing.Font("Bookman Old Style", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.ForeColor = System.Drawing.Color.White
        Me.btnSubmit.Location = New System.Drawing.Point(112, 304)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(176, 32)
        Me.btnSubmit.TabIndex = 5
        Me.btnSubmit.Text = "Submit Answer"
        '
        'QuestionForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(416, 342)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSubmit, Me.radChoice4, Me.radChoice3, Me.radChoice2, Me.radChoice1, Me.lblQuestion})
        Me.Name = "frmQ"
        Me.Text = "FormQ"
        Me.ResumeLayout(False)

    End Sub

End Class

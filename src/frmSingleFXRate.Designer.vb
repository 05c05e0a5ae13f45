<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSingleFXRate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCcy = New System.Windows.Forms.Label
        Me.txtCcy = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.Text = "Exchange rate to US dollars for:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'lblCcy
        '
        Me.lblCcy.AutoSize = True
        Me.lblCcy.Location = New System.Drawing.Point(180, 15)
        Me.lblCcy.Size = New System.Drawing.Size(29, 13)
        Me.lblCcy.Text = "CCY"
        Me.lblCcy.Name = "lblCcy"
        Me.lblCcy.TabIndex = 1
        '
        'txtCcy
        '
        Me.txtCcy.Location = New System.Drawing.Point(15, 38)
        Me.txtCcy.Size = New System.Drawing.Size(194, 20)
        Me.txtCcy.Name = "txtCcy"
        Me.txtCcy.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(134, 70)
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        '
        'frmSingleFXRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(224, 105)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtCcy)
        Me.Controls.Add(Me.lblCcy)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSingleFXRate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Currency"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCcy As System.Windows.Forms.Label
    Friend WithEvents txtCcy As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

End Class

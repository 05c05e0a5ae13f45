<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEbayWizard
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
        Me.btnSignIn = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnFetchToken = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(330, 30)
        Me.Label1.Text = "1. Press Sign In, and sign in to eBay in the browser page that opens."
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'btnSignIn
        '
        Me.btnSignIn.Location = New System.Drawing.Point(267, 48)
        Me.btnSignIn.Size = New System.Drawing.Size(75, 23)
        Me.btnSignIn.Text = "Sign In"
        Me.btnSignIn.UseVisualStyleBackColor = True
        Me.btnSignIn.Name = "btnSignIn"
        Me.btnSignIn.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 85)
        Me.Label2.Size = New System.Drawing.Size(330, 30)
        Me.Label2.Text = "2. Once you have signed in and agreed, press Fetch Token."
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        '
        'btnFetchToken
        '
        Me.btnFetchToken.Location = New System.Drawing.Point(267, 118)
        Me.btnFetchToken.Size = New System.Drawing.Size(75, 23)
        Me.btnFetchToken.Text = "Fetch Token"
        Me.btnFetchToken.UseVisualStyleBackColor = True
        Me.btnFetchToken.Name = "btnFetchToken"
        Me.btnFetchToken.TabIndex = 3
        '
        'frmEbayWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 153)
        Me.Controls.Add(Me.btnFetchToken)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSignIn)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEbayWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eBay Sign-In"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSignIn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFetchToken As System.Windows.Forms.Button

End Class

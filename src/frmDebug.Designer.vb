<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebug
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblEbayToken = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblRUName = New System.Windows.Forms.Label
        Me.lblUserToken = New System.Windows.Forms.Label
        Me.lblServerURL = New System.Windows.Forms.Label
        Me.lblCertID = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblAppID = New System.Windows.Forms.Label
        Me.lblDevID = New System.Windows.Forms.Label
        Me.lblSiteID = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblEbayToken)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.lblRUName)
        Me.GroupBox1.Controls.Add(Me.lblUserToken)
        Me.GroupBox1.Controls.Add(Me.lblServerURL)
        Me.GroupBox1.Controls.Add(Me.lblCertID)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblAppID)
        Me.GroupBox1.Controls.Add(Me.lblDevID)
        Me.GroupBox1.Controls.Add(Me.lblSiteID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(666, 249)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "No Value Set"
        '
        'lblEbayToken
        '
        Me.lblEbayToken.AutoSize = True
        Me.lblEbayToken.Location = New System.Drawing.Point(93, 196)
        Me.lblEbayToken.Name = "lblEbayToken"
        Me.lblEbayToken.Size = New System.Drawing.Size(70, 13)
        Me.lblEbayToken.TabIndex = 16
        Me.lblEbayToken.Text = "No Value Set"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Ebay Token:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Clear Ebay Token"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblRUName
        '
        Me.lblRUName.AutoSize = True
        Me.lblRUName.Location = New System.Drawing.Point(90, 173)
        Me.lblRUName.Name = "lblRUName"
        Me.lblRUName.Size = New System.Drawing.Size(70, 13)
        Me.lblRUName.TabIndex = 13
        Me.lblRUName.Text = "No Value Set"
        '
        'lblUserToken
        '
        Me.lblUserToken.AutoSize = True
        Me.lblUserToken.Location = New System.Drawing.Point(90, 147)
        Me.lblUserToken.Name = "lblUserToken"
        Me.lblUserToken.Size = New System.Drawing.Size(70, 13)
        Me.lblUserToken.TabIndex = 12
        Me.lblUserToken.Text = "No Value Set"
        '
        'lblServerURL
        '
        Me.lblServerURL.AutoSize = True
        Me.lblServerURL.Location = New System.Drawing.Point(90, 124)
        Me.lblServerURL.Name = "lblServerURL"
        Me.lblServerURL.Size = New System.Drawing.Size(70, 13)
        Me.lblServerURL.TabIndex = 11
        Me.lblServerURL.Text = "No Value Set"
        '
        'lblCertID
        '
        Me.lblCertID.AutoSize = True
        Me.lblCertID.Location = New System.Drawing.Point(90, 100)
        Me.lblCertID.Name = "lblCertID"
        Me.lblCertID.Size = New System.Drawing.Size(70, 13)
        Me.lblCertID.TabIndex = 10
        Me.lblCertID.Text = "No Value Set"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "RU Name : "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "User Token : "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Server URL : "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(33, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "cert ID : "
        '
        'lblAppID
        '
        Me.lblAppID.AutoSize = True
        Me.lblAppID.Location = New System.Drawing.Point(90, 73)
        Me.lblAppID.Name = "lblAppID"
        Me.lblAppID.Size = New System.Drawing.Size(70, 13)
        Me.lblAppID.TabIndex = 5
        Me.lblAppID.Text = "No Value Set"
        '
        'lblDevID
        '
        Me.lblDevID.AutoSize = True
        Me.lblDevID.Location = New System.Drawing.Point(90, 48)
        Me.lblDevID.Name = "lblDevID"
        Me.lblDevID.Size = New System.Drawing.Size(70, 13)
        Me.lblDevID.TabIndex = 4
        Me.lblDevID.Text = "No Value Set"
        '
        'lblSiteID
        '
        Me.lblSiteID.AutoSize = True
        Me.lblSiteID.Location = New System.Drawing.Point(90, 24)
        Me.lblSiteID.Name = "lblSiteID"
        Me.lblSiteID.Size = New System.Drawing.Size(70, 13)
        Me.lblSiteID.TabIndex = 3
        Me.lblSiteID.Text = "No Value Set"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "app ID : "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "dev ID : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Site ID : "
        '
        'frmDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 398)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmDebug"
        Me.Text = "Debug Information"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSiteID As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAppID As System.Windows.Forms.Label
    Friend WithEvents lblDevID As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblRUName As System.Windows.Forms.Label
    Friend WithEvents lblUserToken As System.Windows.Forms.Label
    Friend WithEvents lblServerURL As System.Windows.Forms.Label
    Friend WithEvents lblCertID As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblEbayToken As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class

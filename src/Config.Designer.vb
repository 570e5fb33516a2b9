<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Config))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SaveBtn = New System.Windows.Forms.Button()
        Me.PortLbl = New System.Windows.Forms.Label()
        Me.PortTxBx = New System.Windows.Forms.TextBox()
        Me.UrlTxBx = New System.Windows.Forms.TextBox()
        Me.URLlbl = New System.Windows.Forms.Label()
        Me.UserTxBx = New System.Windows.Forms.TextBox()
        Me.UserLbl = New System.Windows.Forms.Label()
        Me.PWTxBx = New System.Windows.Forms.TextBox()
        Me.PWLbl = New System.Windows.Forms.Label()
        Me.EnableCkBx = New System.Windows.Forms.CheckBox()
        Me.InfoLbl = New System.Windows.Forms.Label()
        Me.ShowPWBtn = New System.Windows.Forms.Button()
        Me.ConnectBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SaveBtn
        '
        Me.SaveBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.SaveBtn.Location = New System.Drawing.Point(292, 275)
        Me.SaveBtn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(112, 54)
        Me.SaveBtn.TabIndex = 2
        Me.SaveBtn.Text = "Return" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Save"
        Me.SaveBtn.UseVisualStyleBackColor = True
        '
        'PortLbl
        '
        Me.PortLbl.AutoSize = True
        Me.PortLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.PortLbl.Location = New System.Drawing.Point(505, 60)
        Me.PortLbl.Name = "PortLbl"
        Me.PortLbl.Size = New System.Drawing.Size(106, 15)
        Me.PortLbl.TabIndex = 3
        Me.PortLbl.Text = "Server Port Used:"
        '
        'PortTxBx
        '
        Me.PortTxBx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.PortTxBx.Location = New System.Drawing.Point(505, 77)
        Me.PortTxBx.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PortTxBx.Name = "PortTxBx"
        Me.PortTxBx.Size = New System.Drawing.Size(142, 23)
        Me.PortTxBx.TabIndex = 4
        Me.PortTxBx.Text = "1883"
        '
        'UrlTxBx
        '
        Me.UrlTxBx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.UrlTxBx.Location = New System.Drawing.Point(43, 187)
        Me.UrlTxBx.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UrlTxBx.Name = "UrlTxBx"
        Me.UrlTxBx.Size = New System.Drawing.Size(603, 23)
        Me.UrlTxBx.TabIndex = 6
        Me.UrlTxBx.Text = "MQTT Cloud Server URL address or ProcessView Server IP address"
        '
        'URLlbl
        '
        Me.URLlbl.AutoSize = True
        Me.URLlbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.URLlbl.Location = New System.Drawing.Point(41, 170)
        Me.URLlbl.Name = "URLlbl"
        Me.URLlbl.Size = New System.Drawing.Size(241, 15)
        Me.URLlbl.TabIndex = 5
        Me.URLlbl.Text = "Broker/Server URL Address or IP Address:"
        '
        'UserTxBx
        '
        Me.UserTxBx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.UserTxBx.Location = New System.Drawing.Point(136, 17)
        Me.UserTxBx.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UserTxBx.Name = "UserTxBx"
        Me.UserTxBx.Size = New System.Drawing.Size(511, 23)
        Me.UserTxBx.TabIndex = 8
        '
        'UserLbl
        '
        Me.UserLbl.AutoSize = True
        Me.UserLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.UserLbl.Location = New System.Drawing.Point(63, 20)
        Me.UserLbl.Name = "UserLbl"
        Me.UserLbl.Size = New System.Drawing.Size(67, 15)
        Me.UserLbl.TabIndex = 7
        Me.UserLbl.Text = "Username:"
        '
        'PWTxBx
        '
        Me.PWTxBx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.PWTxBx.Location = New System.Drawing.Point(134, 76)
        Me.PWTxBx.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PWTxBx.Name = "PWTxBx"
        Me.PWTxBx.Size = New System.Drawing.Size(225, 23)
        Me.PWTxBx.TabIndex = 10
        Me.PWTxBx.UseSystemPasswordChar = True
        '
        'PWLbl
        '
        Me.PWLbl.AutoSize = True
        Me.PWLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.PWLbl.Location = New System.Drawing.Point(66, 76)
        Me.PWLbl.Name = "PWLbl"
        Me.PWLbl.Size = New System.Drawing.Size(62, 15)
        Me.PWLbl.TabIndex = 9
        Me.PWLbl.Text = "Password:"
        '
        'EnableCkBx
        '
        Me.EnableCkBx.AutoSize = True
        Me.EnableCkBx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.EnableCkBx.Location = New System.Drawing.Point(494, 222)
        Me.EnableCkBx.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.EnableCkBx.Name = "EnableCkBx"
        Me.EnableCkBx.Size = New System.Drawing.Size(153, 34)
        Me.EnableCkBx.TabIndex = 43
        Me.EnableCkBx.Text = "Enable ProcessView" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Client Communications"
        Me.EnableCkBx.UseVisualStyleBackColor = True
        '
        'InfoLbl
        '
        Me.InfoLbl.AutoSize = True
        Me.InfoLbl.BackColor = System.Drawing.SystemColors.Info
        Me.InfoLbl.Location = New System.Drawing.Point(41, 231)
        Me.InfoLbl.Name = "InfoLbl"
        Me.InfoLbl.Size = New System.Drawing.Size(228, 75)
        Me.InfoLbl.TabIndex = 45
        Me.InfoLbl.Text = "Example MQTT Cloud Server URL Address:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mqtt-broker.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example " &
    "Server IP Address:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "10.0.0.45"
        '
        'ShowPWBtn
        '
        Me.ShowPWBtn.Image = CType(resources.GetObject("ShowPWBtn.Image"), System.Drawing.Image)
        Me.ShowPWBtn.Location = New System.Drawing.Point(370, 54)
        Me.ShowPWBtn.Name = "ShowPWBtn"
        Me.ShowPWBtn.Size = New System.Drawing.Size(67, 67)
        Me.ShowPWBtn.TabIndex = 46
        Me.ShowPWBtn.UseVisualStyleBackColor = True
        '
        'ConnectBtn
        '
        Me.ConnectBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.ConnectBtn.Location = New System.Drawing.Point(494, 275)
        Me.ConnectBtn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ConnectBtn.Name = "ConnectBtn"
        Me.ConnectBtn.Size = New System.Drawing.Size(112, 54)
        Me.ConnectBtn.TabIndex = 47
        Me.ConnectBtn.Text = "Connect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to Server"
        Me.ConnectBtn.UseVisualStyleBackColor = True
        '
        'Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 338)
        Me.Controls.Add(Me.ConnectBtn)
        Me.Controls.Add(Me.ShowPWBtn)
        Me.Controls.Add(Me.InfoLbl)
        Me.Controls.Add(Me.EnableCkBx)
        Me.Controls.Add(Me.PWTxBx)
        Me.Controls.Add(Me.PWLbl)
        Me.Controls.Add(Me.UserTxBx)
        Me.Controls.Add(Me.UserLbl)
        Me.Controls.Add(Me.UrlTxBx)
        Me.Controls.Add(Me.URLlbl)
        Me.Controls.Add(Me.PortTxBx)
        Me.Controls.Add(Me.PortLbl)
        Me.Controls.Add(Me.SaveBtn)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "Config"
        Me.Text = "Client Configuration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents SaveBtn As Button
    Friend WithEvents PortLbl As Label
    Friend WithEvents PortTxBx As TextBox
    Friend WithEvents UrlTxBx As TextBox
    Friend WithEvents URLlbl As Label
    Friend WithEvents UserTxBx As TextBox
    Friend WithEvents UserLbl As Label
    Friend WithEvents PWTxBx As TextBox
    Friend WithEvents PWLbl As Label
    Friend WithEvents EnableCkBx As CheckBox
    Friend WithEvents InfoLbl As Label
    Friend WithEvents ShowPWBtn As Button
    Friend WithEvents ConnectBtn As Button
End Class

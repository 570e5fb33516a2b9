<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register1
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
        Me.SerialNumLbl = New System.Windows.Forms.Label()
        Me.KeyLbl = New System.Windows.Forms.Label()
        Me.KeyTxBx = New System.Windows.Forms.TextBox()
        Me.RegisterBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SerialNumLbl
        '
        Me.SerialNumLbl.AutoSize = True
        Me.SerialNumLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.SerialNumLbl.Location = New System.Drawing.Point(20, 15)
        Me.SerialNumLbl.Name = "SerialNumLbl"
        Me.SerialNumLbl.TabIndex = 0
        Me.SerialNumLbl.Text = "Serial Number:"
        Me.SerialNumLbl.Visible = False
        '
        'KeyLbl
        '
        Me.KeyLbl.AutoSize = True
        Me.KeyLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.KeyLbl.Location = New System.Drawing.Point(20, 50)
        Me.KeyLbl.Name = "KeyLbl"
        Me.KeyLbl.TabIndex = 1
        Me.KeyLbl.Text = "License Key:"
        '
        'KeyTxBx
        '
        Me.KeyTxBx.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.KeyTxBx.Location = New System.Drawing.Point(110, 47)
        Me.KeyTxBx.Name = "KeyTxBx"
        Me.KeyTxBx.Size = New System.Drawing.Size(250, 23)
        Me.KeyTxBx.TabIndex = 2
        '
        'RegisterBtn
        '
        Me.RegisterBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.RegisterBtn.Location = New System.Drawing.Point(260, 85)
        Me.RegisterBtn.Name = "RegisterBtn"
        Me.RegisterBtn.Size = New System.Drawing.Size(100, 30)
        Me.RegisterBtn.TabIndex = 3
        Me.RegisterBtn.Text = "Register"
        Me.RegisterBtn.UseVisualStyleBackColor = True
        '
        'Register1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 130)
        Me.Controls.Add(Me.RegisterBtn)
        Me.Controls.Add(Me.KeyTxBx)
        Me.Controls.Add(Me.KeyLbl)
        Me.Controls.Add(Me.SerialNumLbl)
        Me.Name = "Register1"
        Me.Text = "Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SerialNumLbl As Label
    Friend WithEvents KeyLbl As Label
    Friend WithEvents KeyTxBx As TextBox
    Friend WithEvents RegisterBtn As Button
End Class

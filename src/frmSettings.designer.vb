<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkUseWhitelist = New System.Windows.Forms.CheckBox()
        Me.txtPlayerX = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtISprite = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMapOffsetX = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtWhiteList = New System.Windows.Forms.TextBox()
        Me.cmbRadius = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.chkTopmost = New System.Windows.Forms.CheckBox()
        Me.txtMapOffsetY = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(73, 184)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(154, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkUseWhitelist
        '
        Me.chkUseWhitelist.AutoSize = True
        Me.chkUseWhitelist.Checked = True
        Me.chkUseWhitelist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseWhitelist.Location = New System.Drawing.Point(9, 43)
        Me.chkUseWhitelist.Name = "chkUseWhitelist"
        Me.chkUseWhitelist.Size = New System.Drawing.Size(66, 17)
        Me.chkUseWhitelist.TabIndex = 8
        Me.chkUseWhitelist.Text = "Whitelist"
        Me.chkUseWhitelist.UseVisualStyleBackColor = True
        '
        'txtPlayerX
        '
        Me.txtPlayerX.Location = New System.Drawing.Point(58, 6)
        Me.txtPlayerX.Name = "txtPlayerX"
        Me.txtPlayerX.Size = New System.Drawing.Size(106, 20)
        Me.txtPlayerX.TabIndex = 4
        Me.txtPlayerX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Player X"
        '
        'txtISprite
        '
        Me.txtISprite.Location = New System.Drawing.Point(210, 6)
        Me.txtISprite.Name = "txtISprite"
        Me.txtISprite.Size = New System.Drawing.Size(100, 20)
        Me.txtISprite.TabIndex = 5
        Me.txtISprite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "isprite"
        '
        'txtMapOffsetX
        '
        Me.txtMapOffsetX.Location = New System.Drawing.Point(210, 32)
        Me.txtMapOffsetX.Name = "txtMapOffsetX"
        Me.txtMapOffsetX.Size = New System.Drawing.Size(55, 20)
        Me.txtMapOffsetX.TabIndex = 7
        Me.txtMapOffsetX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(169, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Offset"
        '
        'txtWhiteList
        '
        Me.txtWhiteList.AcceptsReturn = True
        Me.txtWhiteList.Location = New System.Drawing.Point(9, 58)
        Me.txtWhiteList.Multiline = True
        Me.txtWhiteList.Name = "txtWhiteList"
        Me.txtWhiteList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWhiteList.Size = New System.Drawing.Size(301, 120)
        Me.txtWhiteList.TabIndex = 9
        '
        'cmbRadius
        '
        Me.cmbRadius.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRadius.FormattingEnabled = True
        Me.cmbRadius.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbRadius.Location = New System.Drawing.Point(122, 31)
        Me.cmbRadius.Name = "cmbRadius"
        Me.cmbRadius.Size = New System.Drawing.Size(42, 21)
        Me.cmbRadius.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(77, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Radius"
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnApply.Location = New System.Drawing.Point(235, 184)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "&Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'chkTopmost
        '
        Me.chkTopmost.AutoSize = True
        Me.chkTopmost.Checked = True
        Me.chkTopmost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTopmost.Location = New System.Drawing.Point(9, 27)
        Me.chkTopmost.Name = "chkTopmost"
        Me.chkTopmost.Size = New System.Drawing.Size(68, 17)
        Me.chkTopmost.TabIndex = 15
        Me.chkTopmost.Text = "TopMost"
        Me.chkTopmost.UseVisualStyleBackColor = True
        '
        'txtMapOffsetY
        '
        Me.txtMapOffsetY.Location = New System.Drawing.Point(271, 32)
        Me.txtMapOffsetY.Name = "txtMapOffsetY"
        Me.txtMapOffsetY.Size = New System.Drawing.Size(39, 20)
        Me.txtMapOffsetY.TabIndex = 16
        Me.txtMapOffsetY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(319, 216)
        Me.Controls.Add(Me.txtMapOffsetY)
        Me.Controls.Add(Me.chkTopmost)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbRadius)
        Me.Controls.Add(Me.txtWhiteList)
        Me.Controls.Add(Me.txtMapOffsetX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtISprite)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPlayerX)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkUseWhitelist)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DS Settings"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOk As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents chkUseWhitelist As CheckBox
    Friend WithEvents txtPlayerX As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtISprite As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtMapOffsetX As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtWhiteList As TextBox
    Friend WithEvents cmbRadius As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnApply As Button
    Friend WithEvents chkTopmost As CheckBox
    Friend WithEvents txtMapOffsetY As TextBox
End Class

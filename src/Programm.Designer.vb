<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Programm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Programm))
        Me.tb_out = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_crypt = New System.Windows.Forms.Button()
        Me.tb_key = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_de = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tb_out
        '
        Me.tb_out.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_out.Location = New System.Drawing.Point(0, 98)
        Me.tb_out.Multiline = True
        Me.tb_out.Name = "tb_out"
        Me.tb_out.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_out.Size = New System.Drawing.Size(292, 168)
        Me.tb_out.TabIndex = 0
        Me.tb_out.Text = " ""Шифрование"""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Out/In"
        '
        'tb_crypt
        '
        Me.tb_crypt.Location = New System.Drawing.Point(131, 69)
        Me.tb_crypt.Name = "tb_crypt"
        Me.tb_crypt.Size = New System.Drawing.Size(77, 23)
        Me.tb_crypt.TabIndex = 2
        Me.tb_crypt.Text = "Crypt"
        Me.tb_crypt.UseVisualStyleBackColor = True
        '
        'tb_key
        '
        Me.tb_key.Location = New System.Drawing.Point(6, 28)
        Me.tb_key.Name = "tb_key"
        Me.tb_key.Size = New System.Drawing.Size(274, 20)
        Me.tb_key.TabIndex = 3
        Me.tb_key.Text = "Евиырувдьц"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Key"
        '
        'bt_de
        '
        Me.bt_de.Location = New System.Drawing.Point(214, 69)
        Me.bt_de.Name = "bt_de"
        Me.bt_de.Size = New System.Drawing.Size(66, 23)
        Me.bt_de.TabIndex = 5
        Me.bt_de.Text = "DeCrypt"
        Me.bt_de.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "..."
        '
        'Programm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt_de)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_key)
        Me.Controls.Add(Me.tb_crypt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_out)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(298, 290)
        Me.Name = "Programm"
        Me.Text = "MainForm -текст по Вижинеру"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tb_out As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_crypt As System.Windows.Forms.Button
    Friend WithEvents tb_key As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_de As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

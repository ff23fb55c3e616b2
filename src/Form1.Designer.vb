<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NudVolt = New System.Windows.Forms.NumericUpDown()
        Me.BtnSet = New System.Windows.Forms.Button()
        Me.NudCurrent = New System.Windows.Forms.NumericUpDown()
        Me.BtnOff = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbVisaAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.NudVolt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Voltage [V]"
        '
        'NudVolt
        '
        Me.NudVolt.DecimalPlaces = 1
        Me.NudVolt.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NudVolt.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NudVolt.Location = New System.Drawing.Point(16, 54)
        Me.NudVolt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NudVolt.Maximum = New Decimal(New Integer() {515, 0, 0, 65536})
        Me.NudVolt.Name = "NudVolt"
        Me.NudVolt.Size = New System.Drawing.Size(221, 87)
        Me.NudVolt.TabIndex = 47
        Me.NudVolt.Value = New Decimal(New Integer() {48, 0, 0, 0})
        '
        'BtnSet
        '
        Me.BtnSet.BackColor = System.Drawing.Color.LimeGreen
        Me.BtnSet.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSet.Location = New System.Drawing.Point(475, 54)
        Me.BtnSet.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnSet.Name = "BtnSet"
        Me.BtnSet.Size = New System.Drawing.Size(128, 89)
        Me.BtnSet.TabIndex = 48
        Me.BtnSet.Text = "SET"
        Me.BtnSet.UseVisualStyleBackColor = False
        '
        'NudCurrent
        '
        Me.NudCurrent.DecimalPlaces = 1
        Me.NudCurrent.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NudCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NudCurrent.Location = New System.Drawing.Point(245, 54)
        Me.NudCurrent.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NudCurrent.Maximum = New Decimal(New Integer() {515, 0, 0, 65536})
        Me.NudCurrent.Name = "NudCurrent"
        Me.NudCurrent.Size = New System.Drawing.Size(221, 87)
        Me.NudCurrent.TabIndex = 49
        Me.NudCurrent.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'BtnOff
        '
        Me.BtnOff.BackColor = System.Drawing.Color.Tomato
        Me.BtnOff.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnOff.Location = New System.Drawing.Point(611, 54)
        Me.BtnOff.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnOff.Name = "BtnOff"
        Me.BtnOff.Size = New System.Drawing.Size(128, 89)
        Me.BtnOff.TabIndex = 50
        Me.BtnOff.Text = "OFF"
        Me.BtnOff.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(240, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 27)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Current [A]"
        '
        'TbVisaAddress
        '
        Me.TbVisaAddress.Location = New System.Drawing.Point(579, 22)
        Me.TbVisaAddress.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbVisaAddress.Name = "TbVisaAddress"
        Me.TbVisaAddress.Size = New System.Drawing.Size(159, 22)
        Me.TbVisaAddress.TabIndex = 52
        Me.TbVisaAddress.Text = "GPIB0::5::INSTR"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(472, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 15)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Visa Address"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 164)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TbVisaAddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnOff)
        Me.Controls.Add(Me.NudCurrent)
        Me.Controls.Add(Me.BtnSet)
        Me.Controls.Add(Me.NudVolt)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form1"
        Me.Text = "HP 6032A Controller GUI"
        CType(Me.NudVolt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents NudVolt As NumericUpDown
    Friend WithEvents BtnSet As Button
    Friend WithEvents NudCurrent As NumericUpDown
    Friend WithEvents BtnOff As Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbVisaAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public WithEvents btnFile As System.Windows.Forms.Button
    Public WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents _btnFont_2 As System.Windows.Forms.Button
    Public WithEvents _btnFont_1 As System.Windows.Forms.Button
    Public WithEvents _btnFont_0 As System.Windows.Forms.Button
    Public WithEvents btnKesu As System.Windows.Forms.Button
    Public WithEvents _btnColor_3 As System.Windows.Forms.Button
    Public WithEvents _btnColor_2 As System.Windows.Forms.Button
    Public WithEvents _btnColor_1 As System.Windows.Forms.Button
    Public WithEvents _btnColor_0 As System.Windows.Forms.Button
    Public WithEvents _btnOOkisa_2 As System.Windows.Forms.Button
    Public WithEvents _btnOOkisa_1 As System.Windows.Forms.Button
    Public WithEvents _btnOOkisa_0 As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents btnColor As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents btnFont As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents btnOOkisa As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFile = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnKesu = New System.Windows.Forms.Button
        Me._btnFont_2 = New System.Windows.Forms.Button
        Me._btnFont_1 = New System.Windows.Forms.Button
        Me._btnFont_0 = New System.Windows.Forms.Button
        Me._btnColor_3 = New System.Windows.Forms.Button
        Me._btnColor_2 = New System.Windows.Forms.Button
        Me._btnColor_1 = New System.Windows.Forms.Button
        Me._btnColor_0 = New System.Windows.Forms.Button
        Me._btnOOkisa_2 = New System.Windows.Forms.Button
        Me._btnOOkisa_1 = New System.Windows.Forms.Button
        Me._btnOOkisa_0 = New System.Windows.Forms.Button
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.btnColor = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.btnFont = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.btnOOkisa = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        CType(Me.btnColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOOkisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnFile
        '
        Me.btnFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFile.Location = New System.Drawing.Point(584, 8)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFile.Size = New System.Drawing.Size(57, 25)
        Me.btnFile.TabIndex = 13
        Me.btnFile.Text = "ふぁいる"
        Me.ToolTip1.SetToolTip(Me.btnFile, "まえにつくった ぶんしょうをよみこんだり" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このぶんしょうを ほぞんしたりします。")
        Me.btnFile.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(520, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrint.Size = New System.Drawing.Size(57, 25)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "いんさつ"
        Me.ToolTip1.SetToolTip(Me.btnPrint, "このぶんしょうを いんさつします。")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnKesu
        '
        Me.btnKesu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKesu.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKesu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKesu.Location = New System.Drawing.Point(432, 8)
        Me.btnKesu.Name = "btnKesu"
        Me.btnKesu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKesu.Size = New System.Drawing.Size(57, 25)
        Me.btnKesu.TabIndex = 8
        Me.btnKesu.Text = "け　す"
        Me.ToolTip1.SetToolTip(Me.btnKesu, "このぶんしょうを けします。")
        Me.btnKesu.UseVisualStyleBackColor = False
        '
        '_btnFont_2
        '
        Me._btnFont_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._btnFont_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFont_2.Font = New System.Drawing.Font("Wingdings", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._btnFont_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFont.SetIndex(Me._btnFont_2, CType(2, Short))
        Me._btnFont_2.Location = New System.Drawing.Point(120, 8)
        Me._btnFont_2.Name = "_btnFont_2"
        Me._btnFont_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFont_2.Size = New System.Drawing.Size(57, 25)
        Me._btnFont_2.TabIndex = 11
        Me._btnFont_2.Text = "J"
        Me.ToolTip1.SetToolTip(Me._btnFont_2, "えもじをかきます。")
        Me._btnFont_2.UseVisualStyleBackColor = False
        '
        '_btnFont_1
        '
        Me._btnFont_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._btnFont_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFont_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFont.SetIndex(Me._btnFont_1, CType(1, Short))
        Me._btnFont_1.Location = New System.Drawing.Point(64, 8)
        Me._btnFont_1.Name = "_btnFont_1"
        Me._btnFont_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFont_1.Size = New System.Drawing.Size(57, 25)
        Me._btnFont_1.TabIndex = 10
        Me._btnFont_1.Text = "A B C"
        Me.ToolTip1.SetToolTip(Me._btnFont_1, "えいごでぶんしょうをつくります。")
        Me._btnFont_1.UseVisualStyleBackColor = False
        '
        '_btnFont_0
        '
        Me._btnFont_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._btnFont_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFont_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFont.SetIndex(Me._btnFont_0, CType(0, Short))
        Me._btnFont_0.Location = New System.Drawing.Point(8, 8)
        Me._btnFont_0.Name = "_btnFont_0"
        Me._btnFont_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFont_0.Size = New System.Drawing.Size(57, 25)
        Me._btnFont_0.TabIndex = 9
        Me._btnFont_0.Text = "ひらがな"
        Me.ToolTip1.SetToolTip(Me._btnFont_0, "にほんごでぶんしょうをつくります。")
        Me._btnFont_0.UseVisualStyleBackColor = False
        '
        '_btnColor_3
        '
        Me._btnColor_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._btnColor_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnColor_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnColor.SetIndex(Me._btnColor_3, CType(3, Short))
        Me._btnColor_3.Location = New System.Drawing.Point(232, 8)
        Me._btnColor_3.Name = "_btnColor_3"
        Me._btnColor_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnColor_3.Size = New System.Drawing.Size(17, 25)
        Me._btnColor_3.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me._btnColor_3, "もじのいろをかえます。")
        Me._btnColor_3.UseVisualStyleBackColor = False
        '
        '_btnColor_2
        '
        Me._btnColor_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._btnColor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnColor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnColor.SetIndex(Me._btnColor_2, CType(2, Short))
        Me._btnColor_2.Location = New System.Drawing.Point(216, 8)
        Me._btnColor_2.Name = "_btnColor_2"
        Me._btnColor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnColor_2.Size = New System.Drawing.Size(17, 25)
        Me._btnColor_2.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me._btnColor_2, "もじのいろをかえます。")
        Me._btnColor_2.UseVisualStyleBackColor = False
        '
        '_btnColor_1
        '
        Me._btnColor_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._btnColor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnColor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnColor.SetIndex(Me._btnColor_1, CType(1, Short))
        Me._btnColor_1.Location = New System.Drawing.Point(200, 8)
        Me._btnColor_1.Name = "_btnColor_1"
        Me._btnColor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnColor_1.Size = New System.Drawing.Size(17, 25)
        Me._btnColor_1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me._btnColor_1, "もじのいろをかえます。")
        Me._btnColor_1.UseVisualStyleBackColor = False
        '
        '_btnColor_0
        '
        Me._btnColor_0.BackColor = System.Drawing.Color.White
        Me._btnColor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnColor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnColor.SetIndex(Me._btnColor_0, CType(0, Short))
        Me._btnColor_0.Location = New System.Drawing.Point(184, 8)
        Me._btnColor_0.Name = "_btnColor_0"
        Me._btnColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnColor_0.Size = New System.Drawing.Size(17, 25)
        Me._btnColor_0.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me._btnColor_0, "もじのいろをかえます。")
        Me._btnColor_0.UseVisualStyleBackColor = False
        '
        '_btnOOkisa_2
        '
        Me._btnOOkisa_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._btnOOkisa_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnOOkisa_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOOkisa.SetIndex(Me._btnOOkisa_2, CType(2, Short))
        Me._btnOOkisa_2.Location = New System.Drawing.Point(368, 8)
        Me._btnOOkisa_2.Name = "_btnOOkisa_2"
        Me._btnOOkisa_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnOOkisa_2.Size = New System.Drawing.Size(57, 25)
        Me._btnOOkisa_2.TabIndex = 3
        Me._btnOOkisa_2.Text = "ちいさい"
        Me.ToolTip1.SetToolTip(Me._btnOOkisa_2, "もじのおおきさをかえます。")
        Me._btnOOkisa_2.UseVisualStyleBackColor = False
        '
        '_btnOOkisa_1
        '
        Me._btnOOkisa_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._btnOOkisa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnOOkisa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOOkisa.SetIndex(Me._btnOOkisa_1, CType(1, Short))
        Me._btnOOkisa_1.Location = New System.Drawing.Point(312, 8)
        Me._btnOOkisa_1.Name = "_btnOOkisa_1"
        Me._btnOOkisa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnOOkisa_1.Size = New System.Drawing.Size(57, 25)
        Me._btnOOkisa_1.TabIndex = 2
        Me._btnOOkisa_1.Text = "ふつう"
        Me.ToolTip1.SetToolTip(Me._btnOOkisa_1, "もじのおおきさをかえます。")
        Me._btnOOkisa_1.UseVisualStyleBackColor = False
        '
        '_btnOOkisa_0
        '
        Me._btnOOkisa_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._btnOOkisa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnOOkisa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOOkisa.SetIndex(Me._btnOOkisa_0, CType(0, Short))
        Me._btnOOkisa_0.Location = New System.Drawing.Point(256, 8)
        Me._btnOOkisa_0.Name = "_btnOOkisa_0"
        Me._btnOOkisa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnOOkisa_0.Size = New System.Drawing.Size(57, 25)
        Me._btnOOkisa_0.TabIndex = 1
        Me._btnOOkisa_0.Text = "おおきい"
        Me.ToolTip1.SetToolTip(Me._btnOOkisa_0, "もじのおおきさをかえます。")
        Me._btnOOkisa_0.UseVisualStyleBackColor = False
        '
        'CommonDialog1Open
        '
        Me.CommonDialog1Open.DefaultExt = "ANW"
        Me.CommonDialog1Open.Filter = "めちゃもん たいぷ ふぁいる (*.ANW)|*.anw"
        Me.CommonDialog1Open.Title = "めちゃもんたいぷ　あどばんすど"
        '
        'CommonDialog1Save
        '
        Me.CommonDialog1Save.DefaultExt = "ANW"
        Me.CommonDialog1Save.Filter = "めちゃもん たいぷ ふぁいる (*.ANW)|*.anw"
        Me.CommonDialog1Save.Title = "めちゃもんたいぷ　あどばんすど"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("ＭＳ ゴシック", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text1.ForeColor = System.Drawing.Color.White
        Me.Text1.Location = New System.Drawing.Point(0, 40)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(337, 193)
        Me.Text1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(656, 241)
        Me.Controls.Add(Me.btnFile)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me._btnFont_2)
        Me.Controls.Add(Me._btnFont_1)
        Me.Controls.Add(Me._btnFont_0)
        Me.Controls.Add(Me.btnKesu)
        Me.Controls.Add(Me._btnColor_3)
        Me.Controls.Add(Me._btnColor_2)
        Me.Controls.Add(Me._btnColor_1)
        Me.Controls.Add(Me._btnColor_0)
        Me.Controls.Add(Me._btnOOkisa_2)
        Me.Controls.Add(Me._btnOOkisa_1)
        Me.Controls.Add(Me._btnOOkisa_0)
        Me.Controls.Add(Me.Text1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(16, 79)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "めちゃもんたいぷ あどばんすど"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.btnColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOOkisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class

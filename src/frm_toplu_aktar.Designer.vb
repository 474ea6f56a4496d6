<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_toplu_aktar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_toplu_aktar))
        Me.txt_path = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.lst_dosya = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.fBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.btn_tumunu_sec = New System.Windows.Forms.Button()
        Me.btn_secimi_kaldir = New System.Windows.Forms.Button()
        Me.btn_secilekleri_aktar = New System.Windows.Forms.Button()
        Me.chk_arsivdekileri_atla = New System.Windows.Forms.CheckBox()
        Me.lbl_loading = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_comment = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_path
        '
        Me.txt_path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_path.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_path.Location = New System.Drawing.Point(9, 10)
        Me.txt_path.Name = "txt_path"
        Me.txt_path.ReadOnly = True
        Me.txt_path.Size = New System.Drawing.Size(582, 26)
        Me.txt_path.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(597, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lst_dosya})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(9, 42)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(619, 258)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'lst_dosya
        '
        Me.lst_dosya.Text = "Dosya Adı"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_loading, Me.lbl_comment})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 350)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(635, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'btn_tumunu_sec
        '
        Me.btn_tumunu_sec.Image = CType(resources.GetObject("btn_tumunu_sec.Image"), System.Drawing.Image)
        Me.btn_tumunu_sec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tumunu_sec.Location = New System.Drawing.Point(335, 310)
        Me.btn_tumunu_sec.Name = "btn_tumunu_sec"
        Me.btn_tumunu_sec.Size = New System.Drawing.Size(92, 30)
        Me.btn_tumunu_sec.TabIndex = 5
        Me.btn_tumunu_sec.Text = "Tümünü Seç"
        Me.btn_tumunu_sec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tumunu_sec.UseVisualStyleBackColor = True
        '
        'btn_secimi_kaldir
        '
        Me.btn_secimi_kaldir.Image = CType(resources.GetObject("btn_secimi_kaldir.Image"), System.Drawing.Image)
        Me.btn_secimi_kaldir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_secimi_kaldir.Location = New System.Drawing.Point(429, 310)
        Me.btn_secimi_kaldir.Name = "btn_secimi_kaldir"
        Me.btn_secimi_kaldir.Size = New System.Drawing.Size(92, 30)
        Me.btn_secimi_kaldir.TabIndex = 6
        Me.btn_secimi_kaldir.Text = "Seçimi Kaldır"
        Me.btn_secimi_kaldir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_secimi_kaldir.UseVisualStyleBackColor = True
        '
        'btn_secilekleri_aktar
        '
        Me.btn_secilekleri_aktar.Image = CType(resources.GetObject("btn_secilekleri_aktar.Image"), System.Drawing.Image)
        Me.btn_secilekleri_aktar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_secilekleri_aktar.Location = New System.Drawing.Point(523, 310)
        Me.btn_secilekleri_aktar.Name = "btn_secilekleri_aktar"
        Me.btn_secilekleri_aktar.Size = New System.Drawing.Size(106, 30)
        Me.btn_secilekleri_aktar.TabIndex = 7
        Me.btn_secilekleri_aktar.Text = "Seçilenleri Aktar"
        Me.btn_secilekleri_aktar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_secilekleri_aktar.UseVisualStyleBackColor = True
        '
        'chk_arsivdekileri_atla
        '
        Me.chk_arsivdekileri_atla.AutoSize = True
        Me.chk_arsivdekileri_atla.Location = New System.Drawing.Point(9, 318)
        Me.chk_arsivdekileri_atla.Name = "chk_arsivdekileri_atla"
        Me.chk_arsivdekileri_atla.Size = New System.Drawing.Size(196, 17)
        Me.chk_arsivdekileri_atla.TabIndex = 8
        Me.chk_arsivdekileri_atla.Text = "Sadece Arşivimde Olmayanları Aktar"
        Me.chk_arsivdekileri_atla.UseVisualStyleBackColor = True
        '
        'lbl_loading
        '
        Me.lbl_loading.Image = CType(resources.GetObject("lbl_loading.Image"), System.Drawing.Image)
        Me.lbl_loading.Name = "lbl_loading"
        Me.lbl_loading.Size = New System.Drawing.Size(16, 17)
        Me.lbl_loading.Visible = False
        '
        'lbl_comment
        '
        Me.lbl_comment.Name = "lbl_comment"
        Me.lbl_comment.Size = New System.Drawing.Size(136, 17)
        Me.lbl_comment.Text = "Aktarılacak klasörü seçin"
        '
        'frm_toplu_aktar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 372)
        Me.Controls.Add(Me.chk_arsivdekileri_atla)
        Me.Controls.Add(Me.btn_secilekleri_aktar)
        Me.Controls.Add(Me.btn_secimi_kaldir)
        Me.Controls.Add(Me.btn_tumunu_sec)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txt_path)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_toplu_aktar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Aktarım"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_path As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents fBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lst_dosya As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_tumunu_sec As System.Windows.Forms.Button
    Friend WithEvents btn_secimi_kaldir As System.Windows.Forms.Button
    Friend WithEvents btn_secilekleri_aktar As System.Windows.Forms.Button
    Friend WithEvents chk_arsivdekileri_atla As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_loading As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_comment As System.Windows.Forms.ToolStripStatusLabel
End Class

Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_dosyadan_ekle = New System.Windows.Forms.ToolStripButton()
        Me.btn_klasor_ekle = New System.Windows.Forms.ToolStripButton()
        Me.btn_elle_tanimla = New System.Windows.Forms.ToolStripButton()
        Me.btn_klasor_duzenle = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txt_search = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_kaydet = New System.Windows.Forms.ToolStripButton()
        Me.btn_duzenle = New System.Windows.Forms.ToolStripButton()
        Me.btn_sil = New System.Windows.Forms.ToolStripButton()
        Me.btn_icerik_temizle = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_gorunum = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_rastgele_sec = New System.Windows.Forms.ToolStripButton()
        Me.mnu_kategori = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btn_yurut = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnu_dosya = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_dosyadan_ekle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_klasorden_ekle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_elle_tanimla = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_cikis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_duzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_kaydet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_duzenle_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_sil_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gorunum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_detayli_liste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vitrin = New System.Windows.Forms.ToolStripMenuItem()
        Me.AraçlarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_yedekleme = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_veri_yedekle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_yedekten_yukle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_excele_aktar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_excelden_veri_aktar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_veritabanini_bosalt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_yardim = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_guncelleme_kontrol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hakkinda = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbl_comment = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.IMDBID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OrijinalName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TurkishName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieCategory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieDirector = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieScriptWriter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieLanguage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieCountry = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieYear = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieImdbRate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieImdbRateCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieCast = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieImage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieEnglishTopic = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieTurkishTopic = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieFileDetails = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MovieRecordDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.lbl_hazirlaniyor = New System.Windows.Forms.Label()
        Me.lst_movie = New System.Windows.Forms.ListView()
        Me.film_izlendi = CType(New System.Windows.Forms.ColumnHeader("1355242540_gwenview.png"), System.Windows.Forms.ColumnHeader)
        Me.film_turu = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_orjinal_isim = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_turkce_isim = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_kategori = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_yonetmen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_senaryo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.frm_yil = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.frm_sure = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.frm_puan = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_oy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.frm_ulke = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.film_orjinal_dil = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.fiml_imdb_id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mnu_sag_tik = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_bilgileri_guncelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_isim_ile_guncelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_imbd_linki_ile_guncelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_kapak_resmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_dosya_konumu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_fragman_izle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_eksi_sozluk_oku = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_sil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_duzenle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_yurut = New System.Windows.Forms.ToolStripMenuItem()
        Me.img_movie = New System.Windows.Forms.ImageList(Me.components)
        Me.img_mini = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_panel2_visible = New System.Windows.Forms.Button()
        Me.btn_panel2_hide = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txt_md5 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chk_izlendi = New System.Windows.Forms.CheckBox()
        Me.txt_movie_pic = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txt_movie_record_id = New System.Windows.Forms.TextBox()
        Me.txt_sure = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lst_cast = New System.Windows.Forms.ListView()
        Me.lbl_karakter = New System.Windows.Forms.ColumnHeader()
        Me.lbl_aktrist = New System.Windows.Forms.ColumnHeader()
        Me.pic_movie = New System.Windows.Forms.PictureBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txt_turkce_konu = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txt_ingilizce_konu = New System.Windows.Forms.TextBox()
        Me.txt_ulke = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_orijinal_dili = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_imdb_oylama = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_imdb_puan = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_vizyon_tarihi = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_yil = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_kategori = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_senaryo = New System.Windows.Forms.TextBox()
        Me.txt_yonetmen = New System.Windows.Forms.TextBox()
        Me.txt_turkce_isim = New System.Windows.Forms.TextBox()
        Me.txt_orijinal_isim = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txt_movie_info = New System.Windows.Forms.TextBox()
        Me.lst_movie_files = New System.Windows.Forms.ListView()
        Me.clm_file_name = New System.Windows.Forms.ColumnHeader()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lbl_notlar = New System.Windows.Forms.Label()
        Me.txt_notlar = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txt_imdb_id = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmb_type = New System.Windows.Forms.ComboBox()
        Me.lbl_tur = New System.Windows.Forms.Label()
        Me.txt_arsiv_no = New System.Windows.Forms.TextBox()
        Me.lbl_arsiv_no = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.lst_altyazilar = New System.Windows.Forms.ListView()
        Me.str_altyazi = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.str_cd = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.str_fps = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.str_id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.str_null = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mnu_altyazi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_altyazi_indir = New System.Windows.Forms.ToolStripMenuItem()
        Me.img_flag = New System.Windows.Forms.ImageList(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnu_sag_tik.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_movie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.mnu_altyazi.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_dosyadan_ekle, Me.btn_klasor_ekle, Me.btn_elle_tanimla, Me.btn_klasor_duzenle, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.txt_search, Me.ToolStripSeparator4, Me.btn_kaydet, Me.btn_duzenle, Me.btn_sil, Me.btn_icerik_temizle, Me.ToolStripSeparator2, Me.btn_gorunum, Me.ToolStripSeparator3, Me.btn_rastgele_sec, Me.mnu_kategori, Me.btn_yurut})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1062, 70)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btn_dosyadan_ekle
        '
        Me.btn_dosyadan_ekle.Image = CType(resources.GetObject("btn_dosyadan_ekle.Image"), System.Drawing.Image)
        Me.btn_dosyadan_ekle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_dosyadan_ekle.Name = "btn_dosyadan_ekle"
        Me.btn_dosyadan_ekle.Size = New System.Drawing.Size(87, 67)
        Me.btn_dosyadan_ekle.Text = "Dosyadan Ekle"
        Me.btn_dosyadan_ekle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_klasor_ekle
        '
        Me.btn_klasor_ekle.Image = CType(resources.GetObject("btn_klasor_ekle.Image"), System.Drawing.Image)
        Me.btn_klasor_ekle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_klasor_ekle.Name = "btn_klasor_ekle"
        Me.btn_klasor_ekle.Size = New System.Drawing.Size(87, 67)
        Me.btn_klasor_ekle.Text = "Klasörden Ekle"
        Me.btn_klasor_ekle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_elle_tanimla
        '
        Me.btn_elle_tanimla.Image = CType(resources.GetObject("btn_elle_tanimla.Image"), System.Drawing.Image)
        Me.btn_elle_tanimla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_elle_tanimla.Name = "btn_elle_tanimla"
        Me.btn_elle_tanimla.Size = New System.Drawing.Size(75, 67)
        Me.btn_elle_tanimla.Text = "Elle Tanımla"
        Me.btn_elle_tanimla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_klasor_duzenle
        '
        Me.btn_klasor_duzenle.Image = CType(resources.GetObject("btn_klasor_duzenle.Image"), System.Drawing.Image)
        Me.btn_klasor_duzenle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_klasor_duzenle.Name = "btn_klasor_duzenle"
        Me.btn_klasor_duzenle.Size = New System.Drawing.Size(88, 67)
        Me.btn_klasor_duzenle.Text = "Klasör Düzenle"
        Me.btn_klasor_duzenle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_klasor_duzenle.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 70)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(57, 67)
        Me.ToolStripLabel1.Text = "Hızlı Ara :"
        '
        'txt_search
        '
        Me.txt_search.BackColor = System.Drawing.Color.White
        Me.txt_search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_search.Name = "txt_search"
        Me.txt_search.Size = New System.Drawing.Size(150, 70)
        Me.txt_search.ToolTipText = "Kayıtlar arasında arama yapmak için bir filmin Orijinal isminde ya da" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Türkçe ismindeki herhangi bi" & _
            "r kelimeyi yazın ya da doğrudan IMDB numarasını" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "girebilirsiniz."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 70)
        '
        'btn_kaydet
        '
        Me.btn_kaydet.Enabled = False
        Me.btn_kaydet.Image = CType(resources.GetObject("btn_kaydet.Image"), System.Drawing.Image)
        Me.btn_kaydet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_kaydet.Name = "btn_kaydet"
        Me.btn_kaydet.Size = New System.Drawing.Size(52, 67)
        Me.btn_kaydet.Text = "Kaydet"
        Me.btn_kaydet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_duzenle
        '
        Me.btn_duzenle.Enabled = False
        Me.btn_duzenle.Image = CType(resources.GetObject("btn_duzenle.Image"), System.Drawing.Image)
        Me.btn_duzenle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_duzenle.Name = "btn_duzenle"
        Me.btn_duzenle.Size = New System.Drawing.Size(53, 67)
        Me.btn_duzenle.Text = "Düzenle"
        Me.btn_duzenle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_sil
        '
        Me.btn_sil.Enabled = False
        Me.btn_sil.Image = CType(resources.GetObject("btn_sil.Image"), System.Drawing.Image)
        Me.btn_sil.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_sil.Name = "btn_sil"
        Me.btn_sil.Size = New System.Drawing.Size(52, 67)
        Me.btn_sil.Text = "Sil"
        Me.btn_sil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_icerik_temizle
        '
        Me.btn_icerik_temizle.Enabled = False
        Me.btn_icerik_temizle.Image = CType(resources.GetObject("btn_icerik_temizle.Image"), System.Drawing.Image)
        Me.btn_icerik_temizle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_icerik_temizle.Name = "btn_icerik_temizle"
        Me.btn_icerik_temizle.Size = New System.Drawing.Size(52, 67)
        Me.btn_icerik_temizle.Text = "Temizle"
        Me.btn_icerik_temizle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_icerik_temizle.ToolTipText = "Temizle"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 70)
        '
        'btn_gorunum
        '
        Me.btn_gorunum.Image = CType(resources.GetObject("btn_gorunum.Image"), System.Drawing.Image)
        Me.btn_gorunum.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_gorunum.Name = "btn_gorunum"
        Me.btn_gorunum.Size = New System.Drawing.Size(62, 67)
        Me.btn_gorunum.Text = "Görünüm"
        Me.btn_gorunum.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 70)
        '
        'btn_rastgele_sec
        '
        Me.btn_rastgele_sec.Enabled = False
        Me.btn_rastgele_sec.Image = CType(resources.GetObject("btn_rastgele_sec.Image"), System.Drawing.Image)
        Me.btn_rastgele_sec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_rastgele_sec.Name = "btn_rastgele_sec"
        Me.btn_rastgele_sec.Size = New System.Drawing.Size(76, 67)
        Me.btn_rastgele_sec.Text = "Rastgele Seç"
        Me.btn_rastgele_sec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mnu_kategori
        '
        Me.mnu_kategori.Image = CType(resources.GetObject("mnu_kategori.Image"), System.Drawing.Image)
        Me.mnu_kategori.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu_kategori.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnu_kategori.Name = "mnu_kategori"
        Me.mnu_kategori.Size = New System.Drawing.Size(61, 67)
        Me.mnu_kategori.Text = "Filtrele"
        Me.mnu_kategori.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_yurut
        '
        Me.btn_yurut.Enabled = False
        Me.btn_yurut.Image = CType(resources.GetObject("btn_yurut.Image"), System.Drawing.Image)
        Me.btn_yurut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_yurut.Name = "btn_yurut"
        Me.btn_yurut.Size = New System.Drawing.Size(52, 67)
        Me.btn_yurut.Text = "Yürüt"
        Me.btn_yurut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_dosya, Me.mnu_duzen, Me.mnu_gorunum, Me.AraçlarToolStripMenuItem, Me.mnu_yardim})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1062, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnu_dosya
        '
        Me.mnu_dosya.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_dosyadan_ekle, Me.mnu_klasorden_ekle, Me.mnu_elle_tanimla, Me.ToolStripMenuItem3, Me.mnu_cikis})
        Me.mnu_dosya.Name = "mnu_dosya"
        Me.mnu_dosya.Size = New System.Drawing.Size(51, 20)
        Me.mnu_dosya.Text = "Dosya"
        '
        'mnu_dosyadan_ekle
        '
        Me.mnu_dosyadan_ekle.Image = CType(resources.GetObject("mnu_dosyadan_ekle.Image"), System.Drawing.Image)
        Me.mnu_dosyadan_ekle.Name = "mnu_dosyadan_ekle"
        Me.mnu_dosyadan_ekle.Size = New System.Drawing.Size(150, 22)
        Me.mnu_dosyadan_ekle.Text = "Dosyadan Ekle"
        '
        'mnu_klasorden_ekle
        '
        Me.mnu_klasorden_ekle.Image = CType(resources.GetObject("mnu_klasorden_ekle.Image"), System.Drawing.Image)
        Me.mnu_klasorden_ekle.Name = "mnu_klasorden_ekle"
        Me.mnu_klasorden_ekle.Size = New System.Drawing.Size(150, 22)
        Me.mnu_klasorden_ekle.Text = "Klasörden Ekle"
        '
        'mnu_elle_tanimla
        '
        Me.mnu_elle_tanimla.Image = CType(resources.GetObject("mnu_elle_tanimla.Image"), System.Drawing.Image)
        Me.mnu_elle_tanimla.Name = "mnu_elle_tanimla"
        Me.mnu_elle_tanimla.Size = New System.Drawing.Size(150, 22)
        Me.mnu_elle_tanimla.Text = "Elle Tanımla"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(147, 6)
        '
        'mnu_cikis
        '
        Me.mnu_cikis.Image = CType(resources.GetObject("mnu_cikis.Image"), System.Drawing.Image)
        Me.mnu_cikis.Name = "mnu_cikis"
        Me.mnu_cikis.Size = New System.Drawing.Size(150, 22)
        Me.mnu_cikis.Text = "Çıkış"
        '
        'mnu_duzen
        '
        Me.mnu_duzen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_kaydet, Me.mnu_duzenle_2, Me.mnu_sil_2})
        Me.mnu_duzen.Name = "mnu_duzen"
        Me.mnu_duzen.Size = New System.Drawing.Size(52, 20)
        Me.mnu_duzen.Text = "Düzen"
        '
        'mnu_kaydet
        '
        Me.mnu_kaydet.Enabled = False
        Me.mnu_kaydet.Image = CType(resources.GetObject("mnu_kaydet.Image"), System.Drawing.Image)
        Me.mnu_kaydet.Name = "mnu_kaydet"
        Me.mnu_kaydet.Size = New System.Drawing.Size(116, 22)
        Me.mnu_kaydet.Text = "Kaydet"
        '
        'mnu_duzenle_2
        '
        Me.mnu_duzenle_2.Image = CType(resources.GetObject("mnu_duzenle_2.Image"), System.Drawing.Image)
        Me.mnu_duzenle_2.Name = "mnu_duzenle_2"
        Me.mnu_duzenle_2.Size = New System.Drawing.Size(116, 22)
        Me.mnu_duzenle_2.Text = "Düzenle"
        '
        'mnu_sil_2
        '
        Me.mnu_sil_2.Image = CType(resources.GetObject("mnu_sil_2.Image"), System.Drawing.Image)
        Me.mnu_sil_2.Name = "mnu_sil_2"
        Me.mnu_sil_2.Size = New System.Drawing.Size(116, 22)
        Me.mnu_sil_2.Text = "Sil"
        '
        'mnu_gorunum
        '
        Me.mnu_gorunum.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_detayli_liste, Me.mnu_vitrin})
        Me.mnu_gorunum.Name = "mnu_gorunum"
        Me.mnu_gorunum.Size = New System.Drawing.Size(70, 20)
        Me.mnu_gorunum.Text = "Görünüm"
        '
        'mnu_detayli_liste
        '
        Me.mnu_detayli_liste.Image = CType(resources.GetObject("mnu_detayli_liste.Image"), System.Drawing.Image)
        Me.mnu_detayli_liste.Name = "mnu_detayli_liste"
        Me.mnu_detayli_liste.Size = New System.Drawing.Size(137, 22)
        Me.mnu_detayli_liste.Text = "Detaylı Liste"
        '
        'mnu_vitrin
        '
        Me.mnu_vitrin.Image = CType(resources.GetObject("mnu_vitrin.Image"), System.Drawing.Image)
        Me.mnu_vitrin.Name = "mnu_vitrin"
        Me.mnu_vitrin.Size = New System.Drawing.Size(137, 22)
        Me.mnu_vitrin.Text = "Vitrin"
        '
        'AraçlarToolStripMenuItem
        '
        Me.AraçlarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_yedekleme, Me.mnu_excele_aktar, Me.mnu_excelden_veri_aktar, Me.btn_veritabanini_bosalt})
        Me.AraçlarToolStripMenuItem.Name = "AraçlarToolStripMenuItem"
        Me.AraçlarToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.AraçlarToolStripMenuItem.Text = "Araçlar"
        '
        'mnu_yedekleme
        '
        Me.mnu_yedekleme.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_veri_yedekle, Me.mnu_yedekten_yukle})
        Me.mnu_yedekleme.Image = CType(resources.GetObject("mnu_yedekleme.Image"), System.Drawing.Image)
        Me.mnu_yedekleme.Name = "mnu_yedekleme"
        Me.mnu_yedekleme.Size = New System.Drawing.Size(179, 22)
        Me.mnu_yedekleme.Text = "Yedekleme"
        '
        'mnu_veri_yedekle
        '
        Me.mnu_veri_yedekle.Image = CType(resources.GetObject("mnu_veri_yedekle.Image"), System.Drawing.Image)
        Me.mnu_veri_yedekle.Name = "mnu_veri_yedekle"
        Me.mnu_veri_yedekle.Size = New System.Drawing.Size(181, 22)
        Me.mnu_veri_yedekle.Text = "Veritabanını Yedekle"
        '
        'mnu_yedekten_yukle
        '
        Me.mnu_yedekten_yukle.Image = CType(resources.GetObject("mnu_yedekten_yukle.Image"), System.Drawing.Image)
        Me.mnu_yedekten_yukle.Name = "mnu_yedekten_yukle"
        Me.mnu_yedekten_yukle.Size = New System.Drawing.Size(181, 22)
        Me.mnu_yedekten_yukle.Text = "Yedekten Yükle"
        '
        'mnu_excele_aktar
        '
        Me.mnu_excele_aktar.Image = CType(resources.GetObject("mnu_excele_aktar.Image"), System.Drawing.Image)
        Me.mnu_excele_aktar.Name = "mnu_excele_aktar"
        Me.mnu_excele_aktar.Size = New System.Drawing.Size(179, 22)
        Me.mnu_excele_aktar.Text = "Verileri Excel'e Aktar"
        '
        'mnu_excelden_veri_aktar
        '
        Me.mnu_excelden_veri_aktar.Image = CType(resources.GetObject("mnu_excelden_veri_aktar.Image"), System.Drawing.Image)
        Me.mnu_excelden_veri_aktar.Name = "mnu_excelden_veri_aktar"
        Me.mnu_excelden_veri_aktar.Size = New System.Drawing.Size(179, 22)
        Me.mnu_excelden_veri_aktar.Text = "Excel'den Veri Aktar"
        '
        'btn_veritabanini_bosalt
        '
        Me.btn_veritabanini_bosalt.Image = CType(resources.GetObject("btn_veritabanini_bosalt.Image"), System.Drawing.Image)
        Me.btn_veritabanini_bosalt.Name = "btn_veritabanini_bosalt"
        Me.btn_veritabanini_bosalt.Size = New System.Drawing.Size(179, 22)
        Me.btn_veritabanini_bosalt.Text = "Veritabanını Boşalt"
        '
        'mnu_yardim
        '
        Me.mnu_yardim.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_guncelleme_kontrol, Me.mnu_hakkinda})
        Me.mnu_yardim.Name = "mnu_yardim"
        Me.mnu_yardim.Size = New System.Drawing.Size(57, 20)
        Me.mnu_yardim.Text = "Yardım"
        '
        'mnu_guncelleme_kontrol
        '
        Me.mnu_guncelleme_kontrol.Image = CType(resources.GetObject("mnu_guncelleme_kontrol.Image"), System.Drawing.Image)
        Me.mnu_guncelleme_kontrol.Name = "mnu_guncelleme_kontrol"
        Me.mnu_guncelleme_kontrol.Size = New System.Drawing.Size(196, 22)
        Me.mnu_guncelleme_kontrol.Text = "Güncellemeleri Denetle"
        '
        'mnu_hakkinda
        '
        Me.mnu_hakkinda.Image = CType(resources.GetObject("mnu_hakkinda.Image"), System.Drawing.Image)
        Me.mnu_hakkinda.Name = "mnu_hakkinda"
        Me.mnu_hakkinda.Size = New System.Drawing.Size(196, 22)
        Me.mnu_hakkinda.Text = "Hakkında"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_comment})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1062, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbl_comment
        '
        Me.lbl_comment.Name = "lbl_comment"
        Me.lbl_comment.Size = New System.Drawing.Size(108, 17)
        Me.lbl_comment.Text = "adet kayıt listelendi"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 94)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbl_hazirlaniyor)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lst_movie)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_panel2_visible)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_panel2_hide)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1062, 474)
        Me.SplitContainer1.SplitterDistance = 165
        Me.SplitContainer1.TabIndex = 3
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.IMDBID, Me.OrijinalName, Me.TurkishName, Me.MovieCategory, Me.MovieType, Me.MovieDirector, Me.MovieScriptWriter, Me.MovieLanguage, Me.MovieCountry, Me.MovieDate, Me.MovieYear, Me.MovieImdbRate, Me.MovieImdbRateCount, Me.MovieTime, Me.MovieCast, Me.MovieFile, Me.MovieImage, Me.MovieEnglishTopic, Me.MovieTurkishTopic, Me.MovieFileDetails, Me.MovieRecordDate})
        Me.ListView1.Location = New System.Drawing.Point(740, 56)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(238, 91)
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'IMDBID
        '
        Me.IMDBID.Text = "IMDBID"
        '
        'OrijinalName
        '
        Me.OrijinalName.Text = "OrijinalName"
        '
        'TurkishName
        '
        Me.TurkishName.Text = "TurkishName"
        '
        'MovieCategory
        '
        Me.MovieCategory.Text = "movieCategory"
        '
        'MovieType
        '
        Me.MovieType.Text = "MovieType"
        '
        'MovieDirector
        '
        Me.MovieDirector.Text = "MovieDirector"
        '
        'MovieScriptWriter
        '
        Me.MovieScriptWriter.Text = "MovieScriptWriter"
        '
        'MovieLanguage
        '
        Me.MovieLanguage.Text = "MovieLanguage"
        '
        'MovieCountry
        '
        Me.MovieCountry.Text = "MovieCountry"
        '
        'MovieDate
        '
        Me.MovieDate.Text = "MovieDate"
        '
        'MovieYear
        '
        Me.MovieYear.Text = "MovieYear"
        '
        'MovieImdbRate
        '
        Me.MovieImdbRate.Text = "MovieImdbRate"
        '
        'MovieImdbRateCount
        '
        Me.MovieImdbRateCount.Text = "MovieImdbRateCount"
        '
        'MovieTime
        '
        Me.MovieTime.Text = "MovieTime"
        '
        'MovieCast
        '
        Me.MovieCast.Text = "MovieCast"
        '
        'MovieFile
        '
        Me.MovieFile.Text = "MovieFile"
        '
        'MovieImage
        '
        Me.MovieImage.Text = "MovieImage"
        '
        'MovieEnglishTopic
        '
        Me.MovieEnglishTopic.Text = "MovieEnglishTopic"
        '
        'MovieTurkishTopic
        '
        Me.MovieTurkishTopic.Text = "MovieTurkishTopic"
        '
        'MovieFileDetails
        '
        Me.MovieFileDetails.Text = "MovieFileDetails"
        '
        'MovieRecordDate
        '
        Me.MovieRecordDate.Text = "MovieRecordDate"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(706, 38)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(312, 150)
        Me.DataGridView1.TabIndex = 2
        Me.DataGridView1.Visible = False
        '
        'lbl_hazirlaniyor
        '
        Me.lbl_hazirlaniyor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_hazirlaniyor.ForeColor = System.Drawing.Color.Green
        Me.lbl_hazirlaniyor.Image = CType(resources.GetObject("lbl_hazirlaniyor.Image"), System.Drawing.Image)
        Me.lbl_hazirlaniyor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_hazirlaniyor.Location = New System.Drawing.Point(445, 81)
        Me.lbl_hazirlaniyor.Name = "lbl_hazirlaniyor"
        Me.lbl_hazirlaniyor.Size = New System.Drawing.Size(160, 23)
        Me.lbl_hazirlaniyor.TabIndex = 1
        Me.lbl_hazirlaniyor.Text = "Liste Hazırlanıyor..."
        Me.lbl_hazirlaniyor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_hazirlaniyor.Visible = False
        '
        'lst_movie
        '
        Me.lst_movie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lst_movie.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.film_izlendi, Me.film_turu, Me.film_orjinal_isim, Me.film_turkce_isim, Me.film_kategori, Me.film_yonetmen, Me.film_senaryo, Me.frm_yil, Me.frm_sure, Me.frm_puan, Me.film_oy, Me.frm_ulke, Me.film_orjinal_dil, Me.fiml_imdb_id})
        Me.lst_movie.ContextMenuStrip = Me.mnu_sag_tik
        Me.lst_movie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lst_movie.FullRowSelect = True
        Me.lst_movie.GridLines = True
        Me.lst_movie.LargeImageList = Me.img_movie
        Me.lst_movie.Location = New System.Drawing.Point(3, 3)
        Me.lst_movie.MultiSelect = False
        Me.lst_movie.Name = "lst_movie"
        Me.lst_movie.ShowItemToolTips = True
        Me.lst_movie.Size = New System.Drawing.Size(1027, 265)
        Me.lst_movie.SmallImageList = Me.img_mini
        Me.lst_movie.TabIndex = 0
        Me.lst_movie.UseCompatibleStateImageBehavior = False
        Me.lst_movie.View = System.Windows.Forms.View.Details
        '
        'film_izlendi
        '
        Me.film_izlendi.Text = ""
        Me.film_izlendi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.film_izlendi.Width = 30
        '
        'film_turu
        '
        Me.film_turu.Text = "Türü"
        '
        'film_orjinal_isim
        '
        Me.film_orjinal_isim.Text = "Orjinal İsim"
        Me.film_orjinal_isim.Width = 250
        '
        'film_turkce_isim
        '
        Me.film_turkce_isim.Text = "Türkçe İsim"
        Me.film_turkce_isim.Width = 250
        '
        'film_kategori
        '
        Me.film_kategori.Text = "Kategori"
        Me.film_kategori.Width = 200
        '
        'film_yonetmen
        '
        Me.film_yonetmen.Text = "Yönetmen"
        Me.film_yonetmen.Width = 200
        '
        'film_senaryo
        '
        Me.film_senaryo.Text = "Senaryo"
        Me.film_senaryo.Width = 200
        '
        'frm_yil
        '
        Me.frm_yil.Text = "Yıl"
        Me.frm_yil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_sure
        '
        Me.frm_sure.Text = "Süre"
        Me.frm_sure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_puan
        '
        Me.frm_puan.Text = "IMDB Puanı"
        Me.frm_puan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.frm_puan.Width = 100
        '
        'film_oy
        '
        Me.film_oy.Text = "IMDB Oyu"
        Me.film_oy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.film_oy.Width = 100
        '
        'frm_ulke
        '
        Me.frm_ulke.Text = "Ülke"
        '
        'film_orjinal_dil
        '
        Me.film_orjinal_dil.Text = "Orjinal Dili"
        Me.film_orjinal_dil.Width = 150
        '
        'fiml_imdb_id
        '
        Me.fiml_imdb_id.Text = "IMDB ID"
        Me.fiml_imdb_id.Width = 100
        '
        'mnu_sag_tik
        '
        Me.mnu_sag_tik.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_bilgileri_guncelle, Me.mnu_isim_ile_guncelle, Me.mnu_imbd_linki_ile_guncelle, Me.mnu_kapak_resmi, Me.mnu_dosya_konumu, Me.mnu_fragman_izle, Me.mnu_eksi_sozluk_oku, Me.ToolStripMenuItem2, Me.mnu_sil, Me.mnu_duzenle, Me.ToolStripMenuItem1, Me.mnu_yurut})
        Me.mnu_sag_tik.Name = "mnu_sag_tik"
        Me.mnu_sag_tik.Size = New System.Drawing.Size(222, 236)
        '
        'mnu_bilgileri_guncelle
        '
        Me.mnu_bilgileri_guncelle.Image = CType(resources.GetObject("mnu_bilgileri_guncelle.Image"), System.Drawing.Image)
        Me.mnu_bilgileri_guncelle.Name = "mnu_bilgileri_guncelle"
        Me.mnu_bilgileri_guncelle.Size = New System.Drawing.Size(221, 22)
        Me.mnu_bilgileri_guncelle.Text = "Bilgileri Güncelle"
        '
        'mnu_isim_ile_guncelle
        '
        Me.mnu_isim_ile_guncelle.Image = CType(resources.GetObject("mnu_isim_ile_guncelle.Image"), System.Drawing.Image)
        Me.mnu_isim_ile_guncelle.Name = "mnu_isim_ile_guncelle"
        Me.mnu_isim_ile_guncelle.Size = New System.Drawing.Size(221, 22)
        Me.mnu_isim_ile_guncelle.Text = "Tekrar Ara"
        '
        'mnu_imbd_linki_ile_guncelle
        '
        Me.mnu_imbd_linki_ile_guncelle.Image = CType(resources.GetObject("mnu_imbd_linki_ile_guncelle.Image"), System.Drawing.Image)
        Me.mnu_imbd_linki_ile_guncelle.Name = "mnu_imbd_linki_ile_guncelle"
        Me.mnu_imbd_linki_ile_guncelle.Size = New System.Drawing.Size(221, 22)
        Me.mnu_imbd_linki_ile_guncelle.Text = "IMDB Linki ile Güncelle"
        '
        'mnu_kapak_resmi
        '
        Me.mnu_kapak_resmi.Image = CType(resources.GetObject("mnu_kapak_resmi.Image"), System.Drawing.Image)
        Me.mnu_kapak_resmi.Name = "mnu_kapak_resmi"
        Me.mnu_kapak_resmi.Size = New System.Drawing.Size(221, 22)
        Me.mnu_kapak_resmi.Text = "Kapak Resmini Değiştir"
        '
        'mnu_dosya_konumu
        '
        Me.mnu_dosya_konumu.Image = CType(resources.GetObject("mnu_dosya_konumu.Image"), System.Drawing.Image)
        Me.mnu_dosya_konumu.Name = "mnu_dosya_konumu"
        Me.mnu_dosya_konumu.Size = New System.Drawing.Size(221, 22)
        Me.mnu_dosya_konumu.Text = "Dosya Konumunu Aç"
        '
        'mnu_fragman_izle
        '
        Me.mnu_fragman_izle.Image = CType(resources.GetObject("mnu_fragman_izle.Image"), System.Drawing.Image)
        Me.mnu_fragman_izle.Name = "mnu_fragman_izle"
        Me.mnu_fragman_izle.Size = New System.Drawing.Size(221, 22)
        Me.mnu_fragman_izle.Text = "Fragman İzle"
        '
        'mnu_eksi_sozluk_oku
        '
        Me.mnu_eksi_sozluk_oku.Image = CType(resources.GetObject("mnu_eksi_sozluk_oku.Image"), System.Drawing.Image)
        Me.mnu_eksi_sozluk_oku.Name = "mnu_eksi_sozluk_oku"
        Me.mnu_eksi_sozluk_oku.Size = New System.Drawing.Size(221, 22)
        Me.mnu_eksi_sozluk_oku.Text = "Ekşi Sözlük Yorumlarını Oku"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(218, 6)
        '
        'mnu_sil
        '
        Me.mnu_sil.Image = CType(resources.GetObject("mnu_sil.Image"), System.Drawing.Image)
        Me.mnu_sil.Name = "mnu_sil"
        Me.mnu_sil.Size = New System.Drawing.Size(221, 22)
        Me.mnu_sil.Text = "Sil"
        '
        'mnu_duzenle
        '
        Me.mnu_duzenle.Image = CType(resources.GetObject("mnu_duzenle.Image"), System.Drawing.Image)
        Me.mnu_duzenle.Name = "mnu_duzenle"
        Me.mnu_duzenle.Size = New System.Drawing.Size(221, 22)
        Me.mnu_duzenle.Text = "Düzenle"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(218, 6)
        '
        'mnu_yurut
        '
        Me.mnu_yurut.Image = CType(resources.GetObject("mnu_yurut.Image"), System.Drawing.Image)
        Me.mnu_yurut.Name = "mnu_yurut"
        Me.mnu_yurut.Size = New System.Drawing.Size(221, 22)
        Me.mnu_yurut.Text = "Yürüt"
        '
        'img_movie
        '
        Me.img_movie.ImageStream = CType(resources.GetObject("img_movie.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img_movie.TransparentColor = System.Drawing.Color.Transparent
        Me.img_movie.Images.SetKeyName(0, "NullIco")
        '
        'img_mini
        '
        Me.img_mini.ImageStream = CType(resources.GetObject("img_mini.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img_mini.TransparentColor = System.Drawing.Color.Transparent
        Me.img_mini.Images.SetKeyName(0, "null.png")
        Me.img_mini.Images.SetKeyName(1, "1355242540_gwenview.png")
        '
        'btn_panel2_visible
        '
        Me.btn_panel2_visible.Image = CType(resources.GetObject("btn_panel2_visible.Image"), System.Drawing.Image)
        Me.btn_panel2_visible.Location = New System.Drawing.Point(930, 0)
        Me.btn_panel2_visible.Name = "btn_panel2_visible"
        Me.btn_panel2_visible.Size = New System.Drawing.Size(21, 23)
        Me.btn_panel2_visible.TabIndex = 2
        Me.btn_panel2_visible.UseVisualStyleBackColor = True
        Me.btn_panel2_visible.Visible = False
        '
        'btn_panel2_hide
        '
        Me.btn_panel2_hide.Image = CType(resources.GetObject("btn_panel2_hide.Image"), System.Drawing.Image)
        Me.btn_panel2_hide.Location = New System.Drawing.Point(957, 0)
        Me.btn_panel2_hide.Name = "btn_panel2_hide"
        Me.btn_panel2_hide.Size = New System.Drawing.Size(21, 23)
        Me.btn_panel2_hide.TabIndex = 1
        Me.btn_panel2_hide.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1103, 336)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txt_md5)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.chk_izlendi)
        Me.TabPage1.Controls.Add(Me.txt_movie_pic)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.txt_movie_record_id)
        Me.TabPage1.Controls.Add(Me.txt_sure)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.lst_cast)
        Me.TabPage1.Controls.Add(Me.pic_movie)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.txt_ulke)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txt_orijinal_dili)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txt_imdb_oylama)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txt_imdb_puan)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txt_vizyon_tarihi)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txt_yil)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txt_kategori)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txt_senaryo)
        Me.TabPage1.Controls.Add(Me.txt_yonetmen)
        Me.TabPage1.Controls.Add(Me.txt_turkce_isim)
        Me.TabPage1.Controls.Add(Me.txt_orijinal_isim)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1095, 310)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Film Bilgileri"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txt_md5
        '
        Me.txt_md5.Location = New System.Drawing.Point(783, 172)
        Me.txt_md5.Name = "txt_md5"
        Me.txt_md5.Size = New System.Drawing.Size(208, 20)
        Me.txt_md5.TabIndex = 40
        Me.txt_md5.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(950, 153)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 18)
        Me.PictureBox2.TabIndex = 39
        Me.PictureBox2.TabStop = False
        '
        'chk_izlendi
        '
        Me.chk_izlendi.AutoSize = True
        Me.chk_izlendi.Location = New System.Drawing.Point(899, 153)
        Me.chk_izlendi.Name = "chk_izlendi"
        Me.chk_izlendi.Size = New System.Drawing.Size(56, 17)
        Me.chk_izlendi.TabIndex = 38
        Me.chk_izlendi.Text = "İzlendi"
        Me.chk_izlendi.UseVisualStyleBackColor = True
        '
        'txt_movie_pic
        '
        Me.txt_movie_pic.Location = New System.Drawing.Point(438, 171)
        Me.txt_movie_pic.Name = "txt_movie_pic"
        Me.txt_movie_pic.Size = New System.Drawing.Size(112, 20)
        Me.txt_movie_pic.TabIndex = 37
        Me.txt_movie_pic.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(950, 198)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 36
        Me.TextBox1.Visible = False
        '
        'txt_movie_record_id
        '
        Me.txt_movie_record_id.Location = New System.Drawing.Point(659, 172)
        Me.txt_movie_record_id.Name = "txt_movie_record_id"
        Me.txt_movie_record_id.Size = New System.Drawing.Size(112, 20)
        Me.txt_movie_record_id.TabIndex = 35
        Me.txt_movie_record_id.Visible = False
        '
        'txt_sure
        '
        Me.txt_sure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sure.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_sure.Location = New System.Drawing.Point(899, 127)
        Me.txt_sure.Name = "txt_sure"
        Me.txt_sure.ReadOnly = True
        Me.txt_sure.Size = New System.Drawing.Size(112, 20)
        Me.txt_sure.TabIndex = 34
        Me.txt_sure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label19.Location = New System.Drawing.Point(805, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 16)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Süre"
        '
        'lst_cast
        '
        Me.lst_cast.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lst_cast.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lst_cast.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lbl_karakter, Me.lbl_aktrist})
        Me.lst_cast.FullRowSelect = True
        Me.lst_cast.GridLines = True
        Me.lst_cast.HotTracking = True
        Me.lst_cast.HoverSelection = True
        Me.lst_cast.Location = New System.Drawing.Point(1017, 7)
        Me.lst_cast.Name = "lst_cast"
        Me.lst_cast.Size = New System.Drawing.Size(221, 163)
        Me.lst_cast.TabIndex = 26
        Me.lst_cast.UseCompatibleStateImageBehavior = False
        Me.lst_cast.View = System.Windows.Forms.View.Details
        '
        'lbl_karakter
        '
        Me.lbl_karakter.Text = "Karakter Adı"
        Me.lbl_karakter.Width = 150
        '
        'lbl_aktrist
        '
        Me.lbl_aktrist.Text = "Aktrist Adı"
        Me.lbl_aktrist.Width = 150
        '
        'pic_movie
        '
        Me.pic_movie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_movie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_movie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_movie.Image = CType(resources.GetObject("pic_movie.Image"), System.Drawing.Image)
        Me.pic_movie.Location = New System.Drawing.Point(10, 7)
        Me.pic_movie.Name = "pic_movie"
        Me.pic_movie.Size = New System.Drawing.Size(130, 163)
        Me.pic_movie.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_movie.TabIndex = 25
        Me.pic_movie.TabStop = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(10, 176)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(934, 89)
        Me.TabControl2.TabIndex = 22
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txt_turkce_konu)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(926, 63)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Türkçe Konu"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txt_turkce_konu
        '
        Me.txt_turkce_konu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_turkce_konu.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_turkce_konu.Location = New System.Drawing.Point(6, 3)
        Me.txt_turkce_konu.Multiline = True
        Me.txt_turkce_konu.Name = "txt_turkce_konu"
        Me.txt_turkce_konu.ReadOnly = True
        Me.txt_turkce_konu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_turkce_konu.Size = New System.Drawing.Size(914, 57)
        Me.txt_turkce_konu.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txt_ingilizce_konu)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(926, 63)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "İngilizce Konu"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txt_ingilizce_konu
        '
        Me.txt_ingilizce_konu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ingilizce_konu.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_ingilizce_konu.Location = New System.Drawing.Point(6, 3)
        Me.txt_ingilizce_konu.Multiline = True
        Me.txt_ingilizce_konu.Name = "txt_ingilizce_konu"
        Me.txt_ingilizce_konu.ReadOnly = True
        Me.txt_ingilizce_konu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_ingilizce_konu.Size = New System.Drawing.Size(914, 57)
        Me.txt_ingilizce_konu.TabIndex = 1
        '
        'txt_ulke
        '
        Me.txt_ulke.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ulke.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_ulke.Location = New System.Drawing.Point(215, 150)
        Me.txt_ulke.Name = "txt_ulke"
        Me.txt_ulke.ReadOnly = True
        Me.txt_ulke.Size = New System.Drawing.Size(106, 20)
        Me.txt_ulke.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label16.Location = New System.Drawing.Point(151, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 16)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Ülke"
        '
        'txt_orijinal_dili
        '
        Me.txt_orijinal_dili.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_orijinal_dili.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_orijinal_dili.Location = New System.Drawing.Point(215, 127)
        Me.txt_orijinal_dili.Name = "txt_orijinal_dili"
        Me.txt_orijinal_dili.ReadOnly = True
        Me.txt_orijinal_dili.Size = New System.Drawing.Size(106, 20)
        Me.txt_orijinal_dili.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label15.Location = New System.Drawing.Point(151, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 16)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Orijinal Dili"
        '
        'txt_imdb_oylama
        '
        Me.txt_imdb_oylama.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_imdb_oylama.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_imdb_oylama.Location = New System.Drawing.Point(659, 127)
        Me.txt_imdb_oylama.Name = "txt_imdb_oylama"
        Me.txt_imdb_oylama.ReadOnly = True
        Me.txt_imdb_oylama.Size = New System.Drawing.Size(112, 20)
        Me.txt_imdb_oylama.TabIndex = 17
        Me.txt_imdb_oylama.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label14.Location = New System.Drawing.Point(566, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 16)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "IMDB Oylama"
        '
        'txt_imdb_puan
        '
        Me.txt_imdb_puan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_imdb_puan.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_imdb_puan.Location = New System.Drawing.Point(659, 150)
        Me.txt_imdb_puan.Name = "txt_imdb_puan"
        Me.txt_imdb_puan.ReadOnly = True
        Me.txt_imdb_puan.Size = New System.Drawing.Size(112, 20)
        Me.txt_imdb_puan.TabIndex = 15
        Me.txt_imdb_puan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.Location = New System.Drawing.Point(566, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 16)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "IMDB Puanı"
        '
        'txt_vizyon_tarihi
        '
        Me.txt_vizyon_tarihi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_vizyon_tarihi.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_vizyon_tarihi.Location = New System.Drawing.Point(438, 127)
        Me.txt_vizyon_tarihi.Name = "txt_vizyon_tarihi"
        Me.txt_vizyon_tarihi.ReadOnly = True
        Me.txt_vizyon_tarihi.Size = New System.Drawing.Size(112, 20)
        Me.txt_vizyon_tarihi.TabIndex = 13
        Me.txt_vizyon_tarihi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(343, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Vizyon Tarihi"
        '
        'txt_yil
        '
        Me.txt_yil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_yil.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_yil.Location = New System.Drawing.Point(438, 150)
        Me.txt_yil.Name = "txt_yil"
        Me.txt_yil.ReadOnly = True
        Me.txt_yil.Size = New System.Drawing.Size(112, 20)
        Me.txt_yil.TabIndex = 11
        Me.txt_yil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.Location = New System.Drawing.Point(343, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Yıl"
        '
        'txt_kategori
        '
        Me.txt_kategori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_kategori.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_kategori.Location = New System.Drawing.Point(215, 103)
        Me.txt_kategori.Name = "txt_kategori"
        Me.txt_kategori.ReadOnly = True
        Me.txt_kategori.Size = New System.Drawing.Size(796, 20)
        Me.txt_kategori.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(151, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Kategori"
        '
        'txt_senaryo
        '
        Me.txt_senaryo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_senaryo.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_senaryo.Location = New System.Drawing.Point(215, 79)
        Me.txt_senaryo.Name = "txt_senaryo"
        Me.txt_senaryo.ReadOnly = True
        Me.txt_senaryo.Size = New System.Drawing.Size(796, 20)
        Me.txt_senaryo.TabIndex = 7
        '
        'txt_yonetmen
        '
        Me.txt_yonetmen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_yonetmen.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_yonetmen.Location = New System.Drawing.Point(215, 54)
        Me.txt_yonetmen.Name = "txt_yonetmen"
        Me.txt_yonetmen.ReadOnly = True
        Me.txt_yonetmen.Size = New System.Drawing.Size(796, 20)
        Me.txt_yonetmen.TabIndex = 6
        '
        'txt_turkce_isim
        '
        Me.txt_turkce_isim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_turkce_isim.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_turkce_isim.Location = New System.Drawing.Point(215, 30)
        Me.txt_turkce_isim.Name = "txt_turkce_isim"
        Me.txt_turkce_isim.ReadOnly = True
        Me.txt_turkce_isim.Size = New System.Drawing.Size(796, 20)
        Me.txt_turkce_isim.TabIndex = 5
        '
        'txt_orijinal_isim
        '
        Me.txt_orijinal_isim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_orijinal_isim.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_orijinal_isim.Location = New System.Drawing.Point(215, 7)
        Me.txt_orijinal_isim.Name = "txt_orijinal_isim"
        Me.txt_orijinal_isim.ReadOnly = True
        Me.txt_orijinal_isim.Size = New System.Drawing.Size(796, 20)
        Me.txt_orijinal_isim.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.Location = New System.Drawing.Point(151, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Senaryo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Location = New System.Drawing.Point(151, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Yönetmen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(151, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Türkçe İsim"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(151, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Orijinal İsim"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txt_movie_info)
        Me.TabPage2.Controls.Add(Me.lst_movie_files)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1095, 310)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dosya Bilgileri"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txt_movie_info
        '
        Me.txt_movie_info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_movie_info.Location = New System.Drawing.Point(830, 7)
        Me.txt_movie_info.Multiline = True
        Me.txt_movie_info.Name = "txt_movie_info"
        Me.txt_movie_info.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_movie_info.Size = New System.Drawing.Size(193, 258)
        Me.txt_movie_info.TabIndex = 1
        '
        'lst_movie_files
        '
        Me.lst_movie_files.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lst_movie_files.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clm_file_name})
        Me.lst_movie_files.Location = New System.Drawing.Point(7, 7)
        Me.lst_movie_files.Name = "lst_movie_files"
        Me.lst_movie_files.Size = New System.Drawing.Size(816, 258)
        Me.lst_movie_files.TabIndex = 0
        Me.lst_movie_files.UseCompatibleStateImageBehavior = False
        Me.lst_movie_files.View = System.Windows.Forms.View.Details
        '
        'clm_file_name
        '
        Me.clm_file_name.Text = "Dosya Adı"
        Me.clm_file_name.Width = 300
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lbl_notlar)
        Me.TabPage5.Controls.Add(Me.txt_notlar)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Controls.Add(Me.txt_imdb_id)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.cmb_type)
        Me.TabPage5.Controls.Add(Me.lbl_tur)
        Me.TabPage5.Controls.Add(Me.txt_arsiv_no)
        Me.TabPage5.Controls.Add(Me.lbl_arsiv_no)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1095, 310)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Diğer"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lbl_notlar
        '
        Me.lbl_notlar.AutoSize = True
        Me.lbl_notlar.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_notlar.Location = New System.Drawing.Point(23, 93)
        Me.lbl_notlar.Name = "lbl_notlar"
        Me.lbl_notlar.Size = New System.Drawing.Size(40, 16)
        Me.lbl_notlar.TabIndex = 35
        Me.lbl_notlar.Text = "Notlar"
        '
        'txt_notlar
        '
        Me.txt_notlar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_notlar.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_notlar.Location = New System.Drawing.Point(92, 93)
        Me.txt_notlar.MaxLength = 250
        Me.txt_notlar.Multiline = True
        Me.txt_notlar.Name = "txt_notlar"
        Me.txt_notlar.ReadOnly = True
        Me.txt_notlar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_notlar.Size = New System.Drawing.Size(663, 92)
        Me.txt_notlar.TabIndex = 34
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(207, 67)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'txt_imdb_id
        '
        Me.txt_imdb_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_imdb_id.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_imdb_id.Location = New System.Drawing.Point(92, 67)
        Me.txt_imdb_id.Name = "txt_imdb_id"
        Me.txt_imdb_id.ReadOnly = True
        Me.txt_imdb_id.Size = New System.Drawing.Size(112, 20)
        Me.txt_imdb_id.TabIndex = 32
        Me.txt_imdb_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.Location = New System.Drawing.Point(23, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 16)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "IMDB ID"
        '
        'cmb_type
        '
        Me.cmb_type.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmb_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_type.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_type.FormattingEnabled = True
        Me.cmb_type.Location = New System.Drawing.Point(92, 40)
        Me.cmb_type.Name = "cmb_type"
        Me.cmb_type.Size = New System.Drawing.Size(156, 21)
        Me.cmb_type.TabIndex = 22
        '
        'lbl_tur
        '
        Me.lbl_tur.AutoSize = True
        Me.lbl_tur.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_tur.Location = New System.Drawing.Point(23, 41)
        Me.lbl_tur.Name = "lbl_tur"
        Me.lbl_tur.Size = New System.Drawing.Size(29, 16)
        Me.lbl_tur.TabIndex = 21
        Me.lbl_tur.Text = "Türü"
        '
        'txt_arsiv_no
        '
        Me.txt_arsiv_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arsiv_no.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_arsiv_no.Location = New System.Drawing.Point(92, 14)
        Me.txt_arsiv_no.Name = "txt_arsiv_no"
        Me.txt_arsiv_no.ReadOnly = True
        Me.txt_arsiv_no.Size = New System.Drawing.Size(106, 20)
        Me.txt_arsiv_no.TabIndex = 20
        Me.txt_arsiv_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_arsiv_no
        '
        Me.lbl_arsiv_no.AutoSize = True
        Me.lbl_arsiv_no.Font = New System.Drawing.Font("Ubuntu", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_arsiv_no.Location = New System.Drawing.Point(23, 15)
        Me.lbl_arsiv_no.Name = "lbl_arsiv_no"
        Me.lbl_arsiv_no.Size = New System.Drawing.Size(49, 16)
        Me.lbl_arsiv_no.TabIndex = 1
        Me.lbl_arsiv_no.Text = "Arşiv No"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.WebBrowser1)
        Me.TabPage6.Controls.Add(Me.lst_altyazilar)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1095, 310)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Alt Yazılar"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(655, 30)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(388, 219)
        Me.WebBrowser1.TabIndex = 1
        Me.WebBrowser1.Visible = False
        '
        'lst_altyazilar
        '
        Me.lst_altyazilar.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lst_altyazilar.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.str_altyazi, Me.str_cd, Me.str_fps, Me.str_id, Me.str_null})
        Me.lst_altyazilar.ContextMenuStrip = Me.mnu_altyazi
        Me.lst_altyazilar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lst_altyazilar.FullRowSelect = True
        Me.lst_altyazilar.GridLines = True
        Me.lst_altyazilar.Location = New System.Drawing.Point(6, 4)
        Me.lst_altyazilar.Name = "lst_altyazilar"
        Me.lst_altyazilar.ShowItemToolTips = True
        Me.lst_altyazilar.Size = New System.Drawing.Size(1037, 264)
        Me.lst_altyazilar.SmallImageList = Me.img_flag
        Me.lst_altyazilar.TabIndex = 0
        Me.lst_altyazilar.UseCompatibleStateImageBehavior = False
        Me.lst_altyazilar.View = System.Windows.Forms.View.Details
        '
        'str_altyazi
        '
        Me.str_altyazi.Text = "Alt Yazı"
        Me.str_altyazi.Width = 800
        '
        'str_cd
        '
        Me.str_cd.Text = "CD"
        '
        'str_fps
        '
        Me.str_fps.Text = "FPS"
        '
        'str_id
        '
        Me.str_id.Text = "Kayıt ID"
        '
        'str_null
        '
        Me.str_null.Text = ""
        '
        'mnu_altyazi
        '
        Me.mnu_altyazi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_altyazi_indir})
        Me.mnu_altyazi.Name = "mnu_altyazi"
        Me.mnu_altyazi.Size = New System.Drawing.Size(146, 26)
        '
        'mnu_altyazi_indir
        '
        Me.mnu_altyazi_indir.Image = CType(resources.GetObject("mnu_altyazi_indir.Image"), System.Drawing.Image)
        Me.mnu_altyazi_indir.Name = "mnu_altyazi_indir"
        Me.mnu_altyazi_indir.Size = New System.Drawing.Size(145, 22)
        Me.mnu_altyazi_indir.Text = "Altyazıyı İndir"
        '
        'img_flag
        '
        Me.img_flag.ImageStream = CType(resources.GetObject("img_flag.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img_flag.TransparentColor = System.Drawing.Color.Transparent
        Me.img_flag.Images.SetKeyName(0, "flagtr")
        Me.img_flag.Images.SetKeyName(1, "flagen")
        Me.img_flag.Images.SetKeyName(2, "ita")
        Me.img_flag.Images.SetKeyName(3, "fr")
        Me.img_flag.Images.SetKeyName(4, "ger")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Senaryo"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(73, 114)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(593, 20)
        Me.TextBox6.TabIndex = 9
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(73, 88)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(593, 20)
        Me.TextBox7.TabIndex = 7
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(73, 61)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(593, 20)
        Me.TextBox8.TabIndex = 6
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(73, 35)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(593, 20)
        Me.TextBox9.TabIndex = 5
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(73, 10)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(593, 20)
        Me.TextBox10.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Kategori"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Yönetmen"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Türkçe İsim"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Orijinal İsim"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "İpucu"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Zendetra Movie Catalog"
        Me.NotifyIcon1.Visible = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1062, 590)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zendetra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnu_sag_tik.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_movie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.mnu_altyazi.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

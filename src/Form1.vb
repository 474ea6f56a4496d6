' Holds the designer-managed half of the main window class: the constructor, the Dispose override,
' a field for every control on the form, and a set of private fields that carry state between
' event handlers. The constructor runs InitializeComponent before anything else, so every control
' field is Nothing until that call has finished. Controls are declared WithEvents so that handler
' methods in the partial class can attach through Handles clauses. The state fields at the end
' start at their type defaults (False, 0 or Nothing) and are shared by all code of Form1.
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first so that every WithEvents control field below is created and
    ''' wired before the form is shown or any other member uses it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the base form still releases its own resources.
        Try
            ' Managed components are released only when disposing is True, which is the explicit
            ' Dispose path; on the finalizer path the flag is False. The Nothing check covers a
            ' form that never created a components container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on, so the base Form makes the same managed-versus-unmanaged
            ' choice.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new instance to a WithEvents field detaches Handles-clause handlers from the old
    ''' instance and attaches them to the new one, so replacing a control at run time keeps its
    ''' event wiring.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txt_movie_info As System.Windows.Forms.TextBox
    Friend WithEvents lst_movie_files As System.Windows.Forms.ListView
    Friend WithEvents txt_sure As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_turkce_konu As System.Windows.Forms.TextBox
    Friend WithEvents txt_ingilizce_konu As System.Windows.Forms.TextBox
    Friend WithEvents btn_kaydet As System.Windows.Forms.ToolStripButton
    Friend WithEvents clm_file_name As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt_movie_record_id As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An ImageList resolves images by index or key; img_movie, img_mini and img_flag are separate
    ''' lists, so an index is meaningful only within the list it was taken from.
    ''' </summary>
    Friend WithEvents img_movie As System.Windows.Forms.ImageList
    Friend WithEvents btn_gorunum As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnu_sag_tik As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_bilgileri_guncelle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_dosya_konumu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_sil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_duzenle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fiml_imdb_id As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnu_dosyadan_ekle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_klasorden_ekle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_elle_tanimla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_kaydet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_duzenle_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_sil_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_rastgele_sec As System.Windows.Forms.ToolStripButton
    Friend WithEvents txt_search As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents film_izlendi As System.Windows.Forms.ColumnHeader
    Friend WithEvents img_mini As System.Windows.Forms.ImageList
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents mnu_detayli_liste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_vitrin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_panel2_hide As System.Windows.Forms.Button
    Friend WithEvents btn_panel2_visible As System.Windows.Forms.Button
    Friend WithEvents lbl_hazirlaniyor As System.Windows.Forms.Label
    Friend WithEvents lbl_comment As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txt_movie_pic As System.Windows.Forms.TextBox
    Friend WithEvents mnu_kapak_resmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_icerik_temizle As System.Windows.Forms.ToolStripButton
    Friend WithEvents chk_izlendi As System.Windows.Forms.CheckBox
    Friend WithEvents btn_klasor_duzenle As System.Windows.Forms.ToolStripButton
    Friend WithEvents AraçlarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_yedekleme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_veri_yedekle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_yedekten_yukle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_excele_aktar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_excelden_veri_aktar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_imbd_linki_ile_guncelle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmb_type As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_tur As System.Windows.Forms.Label
    Friend WithEvents txt_arsiv_no As System.Windows.Forms.TextBox
    Friend WithEvents lbl_arsiv_no As System.Windows.Forms.Label
    Friend WithEvents txt_imdb_id As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_notlar As System.Windows.Forms.Label
    Friend WithEvents txt_notlar As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_yurut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    ''' <summary>
    ''' The ColumnHeader fields from IMDBID through MovieRecordDate are typed only as columns; the
    ''' ListView each one belongs to is decided where it is added to that list's Columns collection.
    ''' </summary>
    Friend WithEvents IMDBID As System.Windows.Forms.ColumnHeader
    Friend WithEvents OrijinalName As System.Windows.Forms.ColumnHeader
    Friend WithEvents TurkishName As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieType As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieDirector As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieScriptWriter As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieLanguage As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieCountry As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieYear As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieImdbRate As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieImdbRateCount As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieCast As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieImage As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieEnglishTopic As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieTurkishTopic As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieFileDetails As System.Windows.Forms.ColumnHeader
    Friend WithEvents MovieRecordDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btn_veritabanini_bosalt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_fragman_izle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents lst_altyazilar As System.Windows.Forms.ListView
    Friend WithEvents str_altyazi As System.Windows.Forms.ColumnHeader
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents str_cd As System.Windows.Forms.ColumnHeader
    Friend WithEvents str_fps As System.Windows.Forms.ColumnHeader
    Friend WithEvents str_null As System.Windows.Forms.ColumnHeader
    Friend WithEvents img_flag As System.Windows.Forms.ImageList
    Friend WithEvents str_id As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnu_guncelleme_kontrol As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A NotifyIcon shows in the notification area only while its Visible property is True.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnu_hakkinda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_altyazi As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_altyazi_indir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_md5 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_cikis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_eksi_sozluk_oku As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_kategori As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnu_isim_ile_guncelle As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private keyword used further
    ''' down; these fields are visible to all code of the partial Form1 class. The strings start as
    ''' Nothing until assigned.
    ''' </summary>
    Dim Gorunum As String
    Dim SearchText As String
    Dim SearchIMDBId As String
    ''' <summary>
    ''' Each Boolean flag in this group starts False, so any check on it reads False until some
    ''' handler sets it.
    ''' </summary>
    Dim ElleEkle As Boolean
    Dim AramaYapiliyor As Boolean
    Dim Musait As Boolean
    Dim Temizle As Boolean
    Dim AltYaziIndi As Boolean
    ''' <summary>
    ''' Starts at 0, which is also a valid list index, so a stored value of 0 alone cannot tell the
    ''' first item apart from nothing stored yet.
    ''' </summary>
    Private SonSecilen As Integer
    ''' <summary>
    ''' Stays Nothing until a column is assigned, so any comparison against it has to allow for
    ''' Nothing.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader
    ''' <summary>
    ''' Stays Nothing until an XmlDocument is created and assigned; calling its members before then
    ''' raises a NullReferenceException.
    ''' </summary>
    Dim xmlDoc As XmlDocument
    Dim bCancelEdit As Boolean
    ''' <summary>
    ''' CurrentSB and CurrentItem both start as Nothing, so code that reads either one before it is
    ''' assigned has to check for Nothing first.
    ''' </summary>
    Private CurrentSB As ListViewItem.ListViewSubItem
    Private CurrentItem As ListViewItem
End Class

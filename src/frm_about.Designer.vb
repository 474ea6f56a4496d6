<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_about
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_about))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_surum_tarihi = New System.Windows.Forms.Label()
        Me.lbl_surum_tarihi_label = New System.Windows.Forms.Label()
        Me.lbl_iletisim = New System.Windows.Forms.Label()
        Me.lbl_gelistirici = New System.Windows.Forms.Label()
        Me.lbl_surum = New System.Windows.Forms.Label()
        Me.lbl_iletisim_label = New System.Windows.Forms.Label()
        Me.lbl_gelistirici_label = New System.Windows.Forms.Label()
        Me.lbl_surum_label = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_beta = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 53)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(50, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 45)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "zendetra"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_surum_tarihi)
        Me.Panel1.Controls.Add(Me.lbl_surum_tarihi_label)
        Me.Panel1.Controls.Add(Me.lbl_iletisim)
        Me.Panel1.Controls.Add(Me.lbl_gelistirici)
        Me.Panel1.Controls.Add(Me.lbl_surum)
        Me.Panel1.Controls.Add(Me.lbl_iletisim_label)
        Me.Panel1.Controls.Add(Me.lbl_gelistirici_label)
        Me.Panel1.Controls.Add(Me.lbl_surum_label)
        Me.Panel1.Location = New System.Drawing.Point(7, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(457, 109)
        Me.Panel1.TabIndex = 2
        '
        'lbl_surum_tarihi
        '
        Me.lbl_surum_tarihi.AutoSize = True
        Me.lbl_surum_tarihi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_surum_tarihi.Location = New System.Drawing.Point(97, 77)
        Me.lbl_surum_tarihi.Name = "lbl_surum_tarihi"
        Me.lbl_surum_tarihi.Size = New System.Drawing.Size(70, 16)
        Me.lbl_surum_tarihi.TabIndex = 7
        Me.lbl_surum_tarihi.Text = "19.12.2012"
        '
        'lbl_surum_tarihi_label
        '
        Me.lbl_surum_tarihi_label.AutoSize = True
        Me.lbl_surum_tarihi_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_surum_tarihi_label.Location = New System.Drawing.Point(7, 77)
        Me.lbl_surum_tarihi_label.Name = "lbl_surum_tarihi_label"
        Me.lbl_surum_tarihi_label.Size = New System.Drawing.Size(60, 16)
        Me.lbl_surum_tarihi_label.TabIndex = 6
        Me.lbl_surum_tarihi_label.Text = "Derleme"
        '
        'lbl_iletisim
        '
        Me.lbl_iletisim.AutoSize = True
        Me.lbl_iletisim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_iletisim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_iletisim.Location = New System.Drawing.Point(97, 55)
        Me.lbl_iletisim.Name = "lbl_iletisim"
        Me.lbl_iletisim.Size = New System.Drawing.Size(131, 16)
        Me.lbl_iletisim.TabIndex = 5
        Me.lbl_iletisim.Text = "gelistirici@example.com"
        '
        'lbl_gelistirici
        '
        Me.lbl_gelistirici.AutoSize = True
        Me.lbl_gelistirici.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_gelistirici.Location = New System.Drawing.Point(97, 34)
        Me.lbl_gelistirici.Name = "lbl_gelistirici"
        Me.lbl_gelistirici.Size = New System.Drawing.Size(75, 16)
        Me.lbl_gelistirici.TabIndex = 4
        Me.lbl_gelistirici.Text = "Deniz ORNEK"
        '
        'lbl_surum
        '
        Me.lbl_surum.AutoSize = True
        Me.lbl_surum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_surum.Location = New System.Drawing.Point(97, 13)
        Me.lbl_surum.Name = "lbl_surum"
        Me.lbl_surum.Size = New System.Drawing.Size(46, 16)
        Me.lbl_surum.TabIndex = 3
        Me.lbl_surum.Text = "Sürüm"
        '
        'lbl_iletisim_label
        '
        Me.lbl_iletisim_label.AutoSize = True
        Me.lbl_iletisim_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_iletisim_label.Location = New System.Drawing.Point(7, 55)
        Me.lbl_iletisim_label.Name = "lbl_iletisim_label"
        Me.lbl_iletisim_label.Size = New System.Drawing.Size(49, 16)
        Me.lbl_iletisim_label.TabIndex = 2
        Me.lbl_iletisim_label.Text = "İletişim"
        '
        'lbl_gelistirici_label
        '
        Me.lbl_gelistirici_label.AutoSize = True
        Me.lbl_gelistirici_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_gelistirici_label.Location = New System.Drawing.Point(7, 34)
        Me.lbl_gelistirici_label.Name = "lbl_gelistirici_label"
        Me.lbl_gelistirici_label.Size = New System.Drawing.Size(62, 16)
        Me.lbl_gelistirici_label.TabIndex = 1
        Me.lbl_gelistirici_label.Text = "Geliştirici"
        '
        'lbl_surum_label
        '
        Me.lbl_surum_label.AutoSize = True
        Me.lbl_surum_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_surum_label.Location = New System.Drawing.Point(7, 13)
        Me.lbl_surum_label.Name = "lbl_surum_label"
        Me.lbl_surum_label.Size = New System.Drawing.Size(46, 16)
        Me.lbl_surum_label.TabIndex = 0
        Me.lbl_surum_label.Text = "Sürüm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(438, 45)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.Location = New System.Drawing.Point(189, 241)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 33)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Tamam"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbl_beta
        '
        Me.lbl_beta.AutoSize = True
        Me.lbl_beta.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_beta.ForeColor = System.Drawing.Color.Purple
        Me.lbl_beta.Location = New System.Drawing.Point(146, 38)
        Me.lbl_beta.Name = "lbl_beta"
        Me.lbl_beta.Size = New System.Drawing.Size(39, 13)
        Me.lbl_beta.TabIndex = 5
        Me.lbl_beta.Text = "Label3"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(408, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(53, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'frm_about
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(473, 281)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_beta)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_about"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hakkında"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_gelistirici_label As System.Windows.Forms.Label
    Friend WithEvents lbl_surum_label As System.Windows.Forms.Label
    Friend WithEvents lbl_iletisim_label As System.Windows.Forms.Label
    Friend WithEvents lbl_iletisim As System.Windows.Forms.Label
    Friend WithEvents lbl_gelistirici As System.Windows.Forms.Label
    Friend WithEvents lbl_surum As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_surum_tarihi As System.Windows.Forms.Label
    Friend WithEvents lbl_surum_tarihi_label As System.Windows.Forms.Label
    Friend WithEvents lbl_beta As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class

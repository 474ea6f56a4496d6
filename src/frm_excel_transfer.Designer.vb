<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_excel_transfer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_excel_transfer))
        Me.lbl_yıkleniyor = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_yıkleniyor
        '
        Me.lbl_yıkleniyor.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_yıkleniyor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_yıkleniyor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_yıkleniyor.Location = New System.Drawing.Point(40, 24)
        Me.lbl_yıkleniyor.Name = "lbl_yıkleniyor"
        Me.lbl_yıkleniyor.Size = New System.Drawing.Size(257, 23)
        Me.lbl_yıkleniyor.TabIndex = 13
        Me.lbl_yıkleniyor.Text = "İşlem devam ediyor lütfen bekleyin"
        Me.lbl_yıkleniyor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_excel_transfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 78)
        Me.Controls.Add(Me.lbl_yıkleniyor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_excel_transfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "İşlem devam ediyor..."
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_yıkleniyor As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.lbx_SEXO = New System.Windows.Forms.ListBox
        Me.Tbx_Cuil = New System.Windows.Forms.TextBox
        Me.Link = New System.Windows.Forms.LinkLabel
        Me.Tbx_Cuil2 = New System.Windows.Forms.TextBox
        Me.Ttp_Ayuda = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tbx_Dni = New MaskedBox.MaskedBox
        Me.Btn_Copiar2 = New System.Windows.Forms.Button
        Me.Btn_Copiar1 = New System.Windows.Forms.Button
        Me.Web_Adsense = New System.Windows.Forms.WebBrowser
        Me.Mst_Superior = New System.Windows.Forms.MenuStrip
        Me.MTS_Ayuda = New System.Windows.Forms.ToolStripMenuItem
        Me.MTS_Acerca = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Btn_Imprimir = New System.Windows.Forms.Button
        Me.Mst_Superior.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbx_SEXO
        '
        resources.ApplyResources(Me.lbx_SEXO, "lbx_SEXO")
        Me.lbx_SEXO.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbx_SEXO.FormattingEnabled = True
        Me.lbx_SEXO.Items.AddRange(New Object() {resources.GetString("lbx_SEXO.Items"), resources.GetString("lbx_SEXO.Items1")})
        Me.lbx_SEXO.Name = "lbx_SEXO"
        Me.Ttp_Ayuda.SetToolTip(Me.lbx_SEXO, resources.GetString("lbx_SEXO.ToolTip"))
        '
        'Tbx_Cuil
        '
        Me.Tbx_Cuil.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Tbx_Cuil.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.Tbx_Cuil, "Tbx_Cuil")
        Me.Tbx_Cuil.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Tbx_Cuil.Name = "Tbx_Cuil"
        Me.Tbx_Cuil.ReadOnly = True
        '
        'Link
        '
        resources.ApplyResources(Me.Link, "Link")
        Me.Link.Name = "Link"
        Me.Link.TabStop = True
        '
        'Tbx_Cuil2
        '
        Me.Tbx_Cuil2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Tbx_Cuil2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.Tbx_Cuil2, "Tbx_Cuil2")
        Me.Tbx_Cuil2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Tbx_Cuil2.Name = "Tbx_Cuil2"
        Me.Tbx_Cuil2.ReadOnly = True
        '
        'Tbx_Dni
        '
        resources.ApplyResources(Me.Tbx_Dni, "Tbx_Dni")
        Me.Tbx_Dni.Mask = "##.###.###"
        Me.Tbx_Dni.Name = "Tbx_Dni"
        Me.Ttp_Ayuda.SetToolTip(Me.Tbx_Dni, resources.GetString("Tbx_Dni.ToolTip"))
        '
        'Btn_Copiar2
        '
        resources.ApplyResources(Me.Btn_Copiar2, "Btn_Copiar2")
        Me.Btn_Copiar2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn_Copiar2.BackgroundImage = My.Resources.Resources.copiar
        Me.Btn_Copiar2.Name = "Btn_Copiar2"
        Me.Ttp_Ayuda.SetToolTip(Me.Btn_Copiar2, resources.GetString("Btn_Copiar2.ToolTip"))
        Me.Btn_Copiar2.UseVisualStyleBackColor = False
        '
        'Btn_Copiar1
        '
        resources.ApplyResources(Me.Btn_Copiar1, "Btn_Copiar1")
        Me.Btn_Copiar1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Btn_Copiar1.BackgroundImage = My.Resources.Resources.copiar
        Me.Btn_Copiar1.Name = "Btn_Copiar1"
        Me.Ttp_Ayuda.SetToolTip(Me.Btn_Copiar1, resources.GetString("Btn_Copiar1.ToolTip"))
        Me.Btn_Copiar1.UseVisualStyleBackColor = False
        '
        'Web_Adsense
        '
        Me.Web_Adsense.AllowWebBrowserDrop = False
        Me.Web_Adsense.IsWebBrowserContextMenuEnabled = False
        resources.ApplyResources(Me.Web_Adsense, "Web_Adsense")
        Me.Web_Adsense.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web_Adsense.Name = "Web_Adsense"
        Me.Web_Adsense.ScrollBarsEnabled = False
        Me.Web_Adsense.Url = New System.Uri("http://anuncios.example/cuil/adsense_cuil.html", System.UriKind.Absolute)
        '
        'Mst_Superior
        '
        Me.Mst_Superior.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Mst_Superior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTS_Ayuda, Me.MTS_Acerca})
        resources.ApplyResources(Me.Mst_Superior, "Mst_Superior")
        Me.Mst_Superior.Name = "Mst_Superior"
        Me.Mst_Superior.ShowItemToolTips = True
        '
        'MTS_Ayuda
        '
        Me.MTS_Ayuda.Name = "MTS_Ayuda"
        resources.ApplyResources(Me.MTS_Ayuda, "MTS_Ayuda")
        '
        'MTS_Acerca
        '
        Me.MTS_Acerca.Name = "MTS_Acerca"
        resources.ApplyResources(Me.MTS_Acerca, "MTS_Acerca")
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'Btn_Imprimir
        '
        resources.ApplyResources(Me.Btn_Imprimir, "Btn_Imprimir")
        Me.Btn_Imprimir.Name = "Btn_Imprimir"
        Me.Btn_Imprimir.UseVisualStyleBackColor = True
        '
        'Main
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.Btn_Imprimir)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Web_Adsense)
        Me.Controls.Add(Me.Tbx_Dni)
        Me.Controls.Add(Me.Btn_Copiar2)
        Me.Controls.Add(Me.Btn_Copiar1)
        Me.Controls.Add(Me.Tbx_Cuil2)
        Me.Controls.Add(Me.Link)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Tbx_Cuil)
        Me.Controls.Add(Me.lbx_SEXO)
        Me.Controls.Add(Me.Mst_Superior)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.Mst_Superior
        Me.Name = "Main"
        Me.Ttp_Ayuda.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Mst_Superior.ResumeLayout(False)
        Me.Mst_Superior.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbx_SEXO As System.Windows.Forms.ListBox
    Friend WithEvents Tbx_Cuil As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Link As System.Windows.Forms.LinkLabel
    Friend WithEvents Tbx_Cuil2 As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Copiar1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Copiar2 As System.Windows.Forms.Button
    Friend WithEvents Ttp_Ayuda As System.Windows.Forms.ToolTip
    Friend WithEvents Tbx_Dni As MaskedBox.MaskedBox
    Friend WithEvents Web_Adsense As System.Windows.Forms.WebBrowser
    Friend WithEvents Mst_Superior As System.Windows.Forms.MenuStrip
    Friend WithEvents MTS_Acerca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MTS_Ayuda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Btn_Imprimir As System.Windows.Forms.Button

End Class

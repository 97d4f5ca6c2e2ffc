<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Fotografia
#Region "Código gerado pelo Windows Form Designer "
	Inherits System.Windows.Forms.Form
	
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form reemite a limpeza de  substituições
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Exigido pelo Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_Girar As System.Windows.Forms.Button
	Public WithEvents cmd_Reduzir As System.Windows.Forms.Button
	Public WithEvents cmd_Ampliar As System.Windows.Forms.Button
	Public WithEvents cmd_Colar As System.Windows.Forms.Button
	Public WithEvents cmd_FlipVertical As System.Windows.Forms.Button
	Public WithEvents cmd_FlipHorizontal As System.Windows.Forms.Button
	Public WithEvents lbl_Obs As System.Windows.Forms.Label
	Public WithEvents img_Foto As System.Windows.Forms.PictureBox
	Public WithEvents fra_Visualizacao As System.Windows.Forms.GroupBox
	Public WithEvents lbl_Examinar As System.Windows.Forms.Label
	Public WithEvents lbl_Foto As System.Windows.Forms.Label
	Public WithEvents fra_Examinar As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmd_Fotografar As System.Windows.Forms.Button
	Public WithEvents cmd_Formatar As System.Windows.Forms.Button
	Public WithEvents fra_video As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents cmd_Seleciona As System.Windows.Forms.Button
	Public WithEvents cmd_Limpa As System.Windows.Forms.Button
	Public WithEvents cmd_Cancela As System.Windows.Forms.Button
	'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
	'Ele pode ser modificado usando o Windows Form Designer.
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Fotografia))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Girar = New System.Windows.Forms.Button()
        Me.cmd_Reduzir = New System.Windows.Forms.Button()
        Me.cmd_Ampliar = New System.Windows.Forms.Button()
        Me.cmd_Colar = New System.Windows.Forms.Button()
        Me.cmd_FlipVertical = New System.Windows.Forms.Button()
        Me.cmd_FlipHorizontal = New System.Windows.Forms.Button()
        Me.fra_Visualizacao = New System.Windows.Forms.GroupBox()
        Me.lbl_Obs = New System.Windows.Forms.Label()
        Me.img_Foto = New System.Windows.Forms.PictureBox()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.fra_Examinar = New System.Windows.Forms.GroupBox()
        Me.cmd_Diretorio = New System.Windows.Forms.Button()
        Me.cmd_SobeDiretorio = New System.Windows.Forms.Button()
        Me.FileList = New System.Windows.Forms.ListBox()
        Me.ComboDrive = New System.Windows.Forms.ComboBox()
        Me.lbl_Examinar = New System.Windows.Forms.Label()
        Me.lbl_Foto = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmd_SalvaCameraPadrao = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_ListaDispositivosCamera = New System.Windows.Forms.ComboBox()
        Me.cmd_Fotografar = New System.Windows.Forms.Button()
        Me.cmd_Formatar = New System.Windows.Forms.Button()
        Me.fra_video = New System.Windows.Forms.GroupBox()
        Me.LabelNenhumaCamera = New System.Windows.Forms.Label()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.cmd_Seleciona = New System.Windows.Forms.Button()
        Me.cmd_Limpa = New System.Windows.Forms.Button()
        Me.cmd_Cancela = New System.Windows.Forms.Button()
        Me.cmd_Copiar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.fra_Visualizacao.SuspendLayout()
        CType(Me.img_Foto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.fra_Examinar.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.fra_video.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_Girar
        '
        Me.cmd_Girar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Girar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Girar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Girar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Girar.Location = New System.Drawing.Point(21, 353)
        Me.cmd_Girar.Name = "cmd_Girar"
        Me.cmd_Girar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Girar.Size = New System.Drawing.Size(60, 20)
        Me.cmd_Girar.TabIndex = 22
        Me.cmd_Girar.Text = "Girar 90º"
        Me.cmd_Girar.UseVisualStyleBackColor = False
        Me.cmd_Girar.Visible = False
        '
        'cmd_Reduzir
        '
        Me.cmd_Reduzir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Reduzir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Reduzir.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Reduzir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Reduzir.Location = New System.Drawing.Point(82, 373)
        Me.cmd_Reduzir.Name = "cmd_Reduzir"
        Me.cmd_Reduzir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Reduzir.Size = New System.Drawing.Size(60, 20)
        Me.cmd_Reduzir.TabIndex = 21
        Me.cmd_Reduzir.Text = "Reduzir 5%"
        Me.cmd_Reduzir.UseVisualStyleBackColor = False
        Me.cmd_Reduzir.Visible = False
        '
        'cmd_Ampliar
        '
        Me.cmd_Ampliar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ampliar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ampliar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ampliar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ampliar.Location = New System.Drawing.Point(148, 373)
        Me.cmd_Ampliar.Name = "cmd_Ampliar"
        Me.cmd_Ampliar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ampliar.Size = New System.Drawing.Size(60, 20)
        Me.cmd_Ampliar.TabIndex = 20
        Me.cmd_Ampliar.Text = "Ampliar 5%"
        Me.cmd_Ampliar.UseVisualStyleBackColor = False
        Me.cmd_Ampliar.Visible = False
        '
        'cmd_Colar
        '
        Me.cmd_Colar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Colar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Colar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Colar.Location = New System.Drawing.Point(89, 314)
        Me.cmd_Colar.Name = "cmd_Colar"
        Me.cmd_Colar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Colar.Size = New System.Drawing.Size(80, 24)
        Me.cmd_Colar.TabIndex = 19
        Me.cmd_Colar.Text = "Colar"
        Me.cmd_Colar.UseVisualStyleBackColor = False
        '
        'cmd_FlipVertical
        '
        Me.cmd_FlipVertical.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_FlipVertical.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_FlipVertical.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_FlipVertical.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_FlipVertical.Location = New System.Drawing.Point(21, 373)
        Me.cmd_FlipVertical.Name = "cmd_FlipVertical"
        Me.cmd_FlipVertical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_FlipVertical.Size = New System.Drawing.Size(60, 20)
        Me.cmd_FlipVertical.TabIndex = 18
        Me.cmd_FlipVertical.Text = "Flip Vertical"
        Me.cmd_FlipVertical.UseVisualStyleBackColor = False
        Me.cmd_FlipVertical.Visible = False
        '
        'cmd_FlipHorizontal
        '
        Me.cmd_FlipHorizontal.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_FlipHorizontal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_FlipHorizontal.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_FlipHorizontal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_FlipHorizontal.Location = New System.Drawing.Point(82, 353)
        Me.cmd_FlipHorizontal.Name = "cmd_FlipHorizontal"
        Me.cmd_FlipHorizontal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_FlipHorizontal.Size = New System.Drawing.Size(60, 20)
        Me.cmd_FlipHorizontal.TabIndex = 17
        Me.cmd_FlipHorizontal.Text = "Flip Horizontal"
        Me.cmd_FlipHorizontal.UseVisualStyleBackColor = False
        Me.cmd_FlipHorizontal.Visible = False
        '
        'fra_Visualizacao
        '
        Me.fra_Visualizacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Visualizacao.Controls.Add(Me.lbl_Obs)
        Me.fra_Visualizacao.Controls.Add(Me.img_Foto)
        Me.fra_Visualizacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Visualizacao.Location = New System.Drawing.Point(7, 41)
        Me.fra_Visualizacao.Name = "fra_Visualizacao"
        Me.fra_Visualizacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Visualizacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Visualizacao.Size = New System.Drawing.Size(341, 269)
        Me.fra_Visualizacao.TabIndex = 12
        Me.fra_Visualizacao.TabStop = False
        Me.fra_Visualizacao.Text = "Visualização"
        '
        'lbl_Obs
        '
        Me.lbl_Obs.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Obs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Obs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Obs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Obs.Location = New System.Drawing.Point(88, 84)
        Me.lbl_Obs.Name = "lbl_Obs"
        Me.lbl_Obs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Obs.Size = New System.Drawing.Size(166, 109)
        Me.lbl_Obs.TabIndex = 23
        Me.lbl_Obs.Text = "Selecione um dos arquivos de fotografia/imagem ou utilize a câmera ao lado"
        Me.lbl_Obs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'img_Foto
        '
        Me.img_Foto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_Foto.Location = New System.Drawing.Point(10, 18)
        Me.img_Foto.Name = "img_Foto"
        Me.img_Foto.Size = New System.Drawing.Size(320, 240)
        Me.img_Foto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_Foto.TabIndex = 24
        Me.img_Foto.TabStop = False
        Me.img_Foto.Tag = "5"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(354, 13)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Padding = New System.Drawing.Point(72, 3)
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(369, 379)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.fra_Examinar)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(361, 353)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Arquivo"
        '
        'fra_Examinar
        '
        Me.fra_Examinar.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Examinar.Controls.Add(Me.cmd_Diretorio)
        Me.fra_Examinar.Controls.Add(Me.cmd_SobeDiretorio)
        Me.fra_Examinar.Controls.Add(Me.FileList)
        Me.fra_Examinar.Controls.Add(Me.ComboDrive)
        Me.fra_Examinar.Controls.Add(Me.lbl_Examinar)
        Me.fra_Examinar.Controls.Add(Me.lbl_Foto)
        Me.fra_Examinar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Examinar.Location = New System.Drawing.Point(8, 15)
        Me.fra_Examinar.Name = "fra_Examinar"
        Me.fra_Examinar.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Examinar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Examinar.Size = New System.Drawing.Size(346, 288)
        Me.fra_Examinar.TabIndex = 1
        Me.fra_Examinar.TabStop = False
        '
        'cmd_Diretorio
        '
        Me.cmd_Diretorio.Image = My.Resources.Resources.FIND
        Me.cmd_Diretorio.Location = New System.Drawing.Point(178, 28)
        Me.cmd_Diretorio.Name = "cmd_Diretorio"
        Me.cmd_Diretorio.Size = New System.Drawing.Size(25, 25)
        Me.cmd_Diretorio.TabIndex = 26
        Me.cmd_Diretorio.UseVisualStyleBackColor = True
        '
        'cmd_SobeDiretorio
        '
        Me.cmd_SobeDiretorio.Image = CType(resources.GetObject("cmd_SobeDiretorio.Image"), System.Drawing.Image)
        Me.cmd_SobeDiretorio.Location = New System.Drawing.Point(148, 28)
        Me.cmd_SobeDiretorio.Name = "cmd_SobeDiretorio"
        Me.cmd_SobeDiretorio.Size = New System.Drawing.Size(25, 25)
        Me.cmd_SobeDiretorio.TabIndex = 24
        Me.cmd_SobeDiretorio.UseVisualStyleBackColor = True
        '
        'FileList
        '
        Me.FileList.FormattingEnabled = True
        Me.FileList.Location = New System.Drawing.Point(208, 29)
        Me.FileList.Name = "FileList"
        Me.FileList.Size = New System.Drawing.Size(129, 251)
        Me.FileList.TabIndex = 12
        '
        'ComboDrive
        '
        Me.ComboDrive.FormattingEnabled = True
        Me.ComboDrive.Location = New System.Drawing.Point(9, 30)
        Me.ComboDrive.Name = "ComboDrive"
        Me.ComboDrive.Size = New System.Drawing.Size(132, 21)
        Me.ComboDrive.TabIndex = 25
        '
        'lbl_Examinar
        '
        Me.lbl_Examinar.AutoSize = True
        Me.lbl_Examinar.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Examinar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Examinar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Examinar.Location = New System.Drawing.Point(8, 14)
        Me.lbl_Examinar.Name = "lbl_Examinar"
        Me.lbl_Examinar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Examinar.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Examinar.TabIndex = 2
        Me.lbl_Examinar.Text = "Examinar em:"
        '
        'lbl_Foto
        '
        Me.lbl_Foto.AutoSize = True
        Me.lbl_Foto.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Foto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Foto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Foto.Location = New System.Drawing.Point(353, 32)
        Me.lbl_Foto.Name = "lbl_Foto"
        Me.lbl_Foto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Foto.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Foto.TabIndex = 11
        Me.lbl_Foto.Text = "Arquivos:"
        Me.lbl_Foto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.cmd_SalvaCameraPadrao)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage1.Controls.Add(Me.cbo_ListaDispositivosCamera)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmd_Fotografar)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmd_Formatar)
        Me._SSTab1_TabPage1.Controls.Add(Me.fra_video)
        Me._SSTab1_TabPage1.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(361, 353)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Câmera"
        '
        'cmd_SalvaCameraPadrao
        '
        Me.cmd_SalvaCameraPadrao.Image = My.Resources.Resources.SAVE
        Me.cmd_SalvaCameraPadrao.Location = New System.Drawing.Point(316, 287)
        Me.cmd_SalvaCameraPadrao.Name = "cmd_SalvaCameraPadrao"
        Me.cmd_SalvaCameraPadrao.Size = New System.Drawing.Size(24, 24)
        Me.cmd_SalvaCameraPadrao.TabIndex = 16
        Me.cmd_SalvaCameraPadrao.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 277)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Dispositivos de Câmera"
        '
        'cbo_ListaDispositivosCamera
        '
        Me.cbo_ListaDispositivosCamera.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ListaDispositivosCamera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ListaDispositivosCamera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ListaDispositivosCamera.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ListaDispositivosCamera.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ListaDispositivosCamera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbo_ListaDispositivosCamera.Location = New System.Drawing.Point(20, 290)
        Me.cbo_ListaDispositivosCamera.Name = "cbo_ListaDispositivosCamera"
        Me.cbo_ListaDispositivosCamera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ListaDispositivosCamera.Size = New System.Drawing.Size(290, 19)
        Me.cbo_ListaDispositivosCamera.TabIndex = 14
        '
        'cmd_Fotografar
        '
        Me.cmd_Fotografar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fotografar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fotografar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fotografar.Location = New System.Drawing.Point(107, 318)
        Me.cmd_Fotografar.Name = "cmd_Fotografar"
        Me.cmd_Fotografar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fotografar.Size = New System.Drawing.Size(148, 28)
        Me.cmd_Fotografar.TabIndex = 7
        Me.cmd_Fotografar.Text = "&Fotografar"
        Me.cmd_Fotografar.UseVisualStyleBackColor = False
        '
        'cmd_Formatar
        '
        Me.cmd_Formatar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Formatar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Formatar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Formatar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Formatar.Location = New System.Drawing.Point(276, 322)
        Me.cmd_Formatar.Name = "cmd_Formatar"
        Me.cmd_Formatar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Formatar.Size = New System.Drawing.Size(61, 19)
        Me.cmd_Formatar.TabIndex = 6
        Me.cmd_Formatar.Text = "For&matar"
        Me.cmd_Formatar.UseVisualStyleBackColor = False
        Me.cmd_Formatar.Visible = False
        '
        'fra_video
        '
        Me.fra_video.BackColor = System.Drawing.SystemColors.Control
        Me.fra_video.Controls.Add(Me.LabelNenhumaCamera)
        Me.fra_video.Controls.Add(Me.PictureBox)
        Me.fra_video.Cursor = System.Windows.Forms.Cursors.Default
        Me.fra_video.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fra_video.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_video.Location = New System.Drawing.Point(12, 6)
        Me.fra_video.Name = "fra_video"
        Me.fra_video.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_video.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_video.Size = New System.Drawing.Size(337, 269)
        Me.fra_video.TabIndex = 13
        Me.fra_video.TabStop = False
        Me.fra_video.Text = "Resolução 320 x 240"
        '
        'LabelNenhumaCamera
        '
        Me.LabelNenhumaCamera.BackColor = System.Drawing.Color.Transparent
        Me.LabelNenhumaCamera.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNenhumaCamera.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNenhumaCamera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNenhumaCamera.Location = New System.Drawing.Point(23, 84)
        Me.LabelNenhumaCamera.Name = "LabelNenhumaCamera"
        Me.LabelNenhumaCamera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNenhumaCamera.Size = New System.Drawing.Size(289, 97)
        Me.LabelNenhumaCamera.TabIndex = 15
        Me.LabelNenhumaCamera.Text = "Nenhum dispositivo de câmera instalado ou disponível no momento"
        Me.LabelNenhumaCamera.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelNenhumaCamera.Visible = False
        '
        'PictureBox
        '
        Me.PictureBox.Location = New System.Drawing.Point(8, 18)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox.TabIndex = 26
        Me.PictureBox.TabStop = False
        '
        'cmd_Seleciona
        '
        Me.cmd_Seleciona.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Seleciona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Seleciona.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Seleciona.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Seleciona.Location = New System.Drawing.Point(226, 405)
        Me.cmd_Seleciona.Name = "cmd_Seleciona"
        Me.cmd_Seleciona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Seleciona.Size = New System.Drawing.Size(83, 26)
        Me.cmd_Seleciona.TabIndex = 8
        Me.cmd_Seleciona.Text = "&Selecionar"
        Me.cmd_Seleciona.UseVisualStyleBackColor = False
        '
        'cmd_Limpa
        '
        Me.cmd_Limpa.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Limpa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Limpa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Limpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Limpa.Location = New System.Drawing.Point(327, 405)
        Me.cmd_Limpa.Name = "cmd_Limpa"
        Me.cmd_Limpa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Limpa.Size = New System.Drawing.Size(83, 26)
        Me.cmd_Limpa.TabIndex = 9
        Me.cmd_Limpa.Text = "&Limpar"
        Me.cmd_Limpa.UseVisualStyleBackColor = False
        '
        'cmd_Cancela
        '
        Me.cmd_Cancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancela.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Cancela.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancela.Location = New System.Drawing.Point(424, 406)
        Me.cmd_Cancela.Name = "cmd_Cancela"
        Me.cmd_Cancela.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancela.Size = New System.Drawing.Size(83, 26)
        Me.cmd_Cancela.TabIndex = 10
        Me.cmd_Cancela.Text = "&Cancelar"
        Me.cmd_Cancela.UseVisualStyleBackColor = False
        '
        'cmd_Copiar
        '
        Me.cmd_Copiar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Copiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Copiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Copiar.Location = New System.Drawing.Point(184, 314)
        Me.cmd_Copiar.Name = "cmd_Copiar"
        Me.cmd_Copiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Copiar.Size = New System.Drawing.Size(80, 24)
        Me.cmd_Copiar.TabIndex = 23
        Me.cmd_Copiar.Text = "Copiar"
        Me.cmd_Copiar.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'OpenFileDialog
        '
        '
        'frm_Fotografia
        '
        Me.AcceptButton = Me.cmd_Seleciona
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Cancela
        Me.ClientSize = New System.Drawing.Size(728, 446)
        Me.Controls.Add(Me.cmd_Copiar)
        Me.Controls.Add(Me.cmd_Girar)
        Me.Controls.Add(Me.cmd_Reduzir)
        Me.Controls.Add(Me.cmd_Ampliar)
        Me.Controls.Add(Me.cmd_Colar)
        Me.Controls.Add(Me.cmd_FlipVertical)
        Me.Controls.Add(Me.cmd_FlipHorizontal)
        Me.Controls.Add(Me.fra_Visualizacao)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmd_Seleciona)
        Me.Controls.Add(Me.cmd_Limpa)
        Me.Controls.Add(Me.cmd_Cancela)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(149, 147)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Fotografia"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Fotografia / Imagem"
        Me.fra_Visualizacao.ResumeLayout(False)
        CType(Me.img_Foto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.fra_Examinar.ResumeLayout(False)
        Me.fra_Examinar.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me.fra_video.ResumeLayout(False)
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
	Public WithEvents cmd_Copiar As System.Windows.Forms.Button
    Public WithEvents cbo_ListaDispositivosCamera As ComboBox
    Friend WithEvents Label1 As Label
    Public WithEvents LabelNenhumaCamera As Label
    Friend WithEvents PictureBox As PictureBox
    Friend WithEvents FileList As ListBox
    Friend WithEvents cmd_SobeDiretorio As Button
    Friend WithEvents ComboDrive As ComboBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents cmd_SalvaCameraPadrao As Button
    Friend WithEvents cmd_Diretorio As Button
    Friend WithEvents OpenFileDialog As OpenFileDialog
End Class

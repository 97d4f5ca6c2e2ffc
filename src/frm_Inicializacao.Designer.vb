<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Inicializacao
#Region "Código gerado pelo Windows Form Designer "
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents Frame As System.Windows.Forms.GroupBox
    Public WithEvents lbl_Autor As System.Windows.Forms.Label
    Public WithEvents lbl_Inicializacao As System.Windows.Forms.Label
    Public WithEvents lbl_Versao As System.Windows.Forms.Label
    Public WithEvents lbl_DescricaoSistema As System.Windows.Forms.Label
    Public WithEvents lbl_Copyright As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Inicializacao))
        Me.Frame = New System.Windows.Forms.GroupBox()
        Me.lbl_Autor = New System.Windows.Forms.Label()
        Me.lbl_Inicializacao = New System.Windows.Forms.Label()
        Me.lbl_Versao = New System.Windows.Forms.Label()
        Me.lbl_DescricaoSistema = New System.Windows.Forms.Label()
        Me.lbl_Copyright = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.MenuText
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(4, 171)
        Me.Frame.Name = "Frame"
        Me.Frame.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame.Size = New System.Drawing.Size(439, 6)
        Me.Frame.TabIndex = 4
        Me.Frame.TabStop = False
        Me.Frame.UseWaitCursor = True
        '
        'lbl_Autor
        '
        Me.lbl_Autor.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Autor.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lbl_Autor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Autor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Autor.Location = New System.Drawing.Point(4, 152)
        Me.lbl_Autor.Name = "lbl_Autor"
        Me.lbl_Autor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Autor.Size = New System.Drawing.Size(443, 16)
        Me.lbl_Autor.TabIndex = 3
        Me.lbl_Autor.Text = "Nornerel Dorlador de Syvadex"
        Me.lbl_Autor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_Autor.UseWaitCursor = True
        '
        'lbl_Inicializacao
        '
        Me.lbl_Inicializacao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Inicializacao.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lbl_Inicializacao.ForeColor = System.Drawing.Color.Black
        Me.lbl_Inicializacao.Location = New System.Drawing.Point(28, 201)
        Me.lbl_Inicializacao.Name = "lbl_Inicializacao"
        Me.lbl_Inicializacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Inicializacao.Size = New System.Drawing.Size(393, 17)
        Me.lbl_Inicializacao.TabIndex = 6
        Me.lbl_Inicializacao.Text = "o que esta em evolucao"
        Me.lbl_Inicializacao.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Inicializacao.UseWaitCursor = True
        '
        'lbl_Versao
        '
        Me.lbl_Versao.AutoSize = True
        Me.lbl_Versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Versao.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lbl_Versao.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Versao.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Versao.Location = New System.Drawing.Point(311, 37)
        Me.lbl_Versao.Name = "lbl_Versao"
        Me.lbl_Versao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Versao.Size = New System.Drawing.Size(115, 24)
        Me.lbl_Versao.TabIndex = 0
        Me.lbl_Versao.Text = "Versão 0.0"
        Me.lbl_Versao.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Versao.UseWaitCursor = True
        '
        'lbl_DescricaoSistema
        '
        Me.lbl_DescricaoSistema.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DescricaoSistema.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lbl_DescricaoSistema.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DescricaoSistema.ForeColor = System.Drawing.Color.Black
        Me.lbl_DescricaoSistema.Location = New System.Drawing.Point(-2, 98)
        Me.lbl_DescricaoSistema.Name = "lbl_DescricaoSistema"
        Me.lbl_DescricaoSistema.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DescricaoSistema.Size = New System.Drawing.Size(449, 21)
        Me.lbl_DescricaoSistema.TabIndex = 1
        Me.lbl_DescricaoSistema.Text = "Sistema para Consultório Médico"
        Me.lbl_DescricaoSistema.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_DescricaoSistema.UseWaitCursor = True
        '
        'lbl_Copyright
        '
        Me.lbl_Copyright.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Copyright.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lbl_Copyright.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Copyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Copyright.Location = New System.Drawing.Point(4, 134)
        Me.lbl_Copyright.Name = "lbl_Copyright"
        Me.lbl_Copyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Copyright.Size = New System.Drawing.Size(443, 18)
        Me.lbl_Copyright.TabIndex = 2
        Me.lbl_Copyright.Text = "Copyright  1995 -XXXX"
        Me.lbl_Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Copyright.UseWaitCursor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(28, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Aguarde carga do sistema.........."
        Me.Label1.UseWaitCursor = True
        '
        'frm_Inicializacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(448, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame)
        Me.Controls.Add(Me.lbl_Autor)
        Me.Controls.Add(Me.lbl_Inicializacao)
        Me.Controls.Add(Me.lbl_Versao)
        Me.Controls.Add(Me.lbl_DescricaoSistema)
        Me.Controls.Add(Me.lbl_Copyright)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(171, 167)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Inicializacao"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Abertura"
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class

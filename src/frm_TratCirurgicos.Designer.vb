<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TratCirurgicos
#Region "Código gerado pelo Windows Form Designer "
    Inherits System.Windows.Forms.Form

    'O Form substitui o método Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents cbo_TABCIR As System.Windows.Forms.ComboBox
    Public WithEvents cmd_Importar As System.Windows.Forms.Button
    Public WithEvents cmd_Fechar As System.Windows.Forms.Button
    Public WithEvents cmd_Incluir As System.Windows.Forms.Button
    Public WithEvents cmd_Modificar As System.Windows.Forms.Button
    Public WithEvents cmd_Salvar As System.Windows.Forms.Button
    Public WithEvents cmd_Excluir As System.Windows.Forms.Button
    Public WithEvents cmd_Localizar As System.Windows.Forms.Button
    Public WithEvents cmd_Cancelar As System.Windows.Forms.Button
    Public WithEvents fra_Manutencao As System.Windows.Forms.GroupBox
    Public WithEvents cmd_OrdNome As System.Windows.Forms.Button
    Public WithEvents cmd_OrdCodigo As System.Windows.Forms.Button
    Public WithEvents fra_Ordem As System.Windows.Forms.GroupBox
    Public WithEvents cmd_Anterior As System.Windows.Forms.Button
    Public WithEvents cmd_Proximo As System.Windows.Forms.Button
    Public WithEvents cmd_Primeiro As System.Windows.Forms.Button
    Public WithEvents cmd_Ultimo As System.Windows.Forms.Button
    Public WithEvents fra_Movimentacao As System.Windows.Forms.GroupBox
    Public WithEvents txt_PORCIR As System.Windows.Forms.TextBox
    Public WithEvents txt_AUXCIR As System.Windows.Forms.TextBox
    Public WithEvents txt_QCHCIR As System.Windows.Forms.TextBox
    Public WithEvents cbo_ESPECI As System.Windows.Forms.ComboBox
    Public WithEvents txt_CODCIR As System.Windows.Forms.TextBox
    Public WithEvents txt_AMBCIR As System.Windows.Forms.TextBox
    Public WithEvents txt_NOMCIR As System.Windows.Forms.TextBox
    Public WithEvents lbl_TabCir As System.Windows.Forms.Label
    Public WithEvents lbl_porteanestesico As System.Windows.Forms.Label
    Public WithEvents lbl_numeroauxiliares As System.Windows.Forms.Label
    Public WithEvents lbl_qtdCH As System.Windows.Forms.Label
    Public WithEvents lbl_Especialidade As System.Windows.Forms.Label
    Public WithEvents lbl_complemento As System.Windows.Forms.Label
    Public WithEvents lbl_AMB As System.Windows.Forms.Label
    Public WithEvents lbl_Nome As System.Windows.Forms.Label
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TratCirurgicos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbo_TABCIR = New System.Windows.Forms.ComboBox()
        Me.cmd_Importar = New System.Windows.Forms.Button()
        Me.cmd_Fechar = New System.Windows.Forms.Button()
        Me.fra_Manutencao = New System.Windows.Forms.GroupBox()
        Me.cmd_Incluir = New System.Windows.Forms.Button()
        Me.cmd_Modificar = New System.Windows.Forms.Button()
        Me.cmd_Salvar = New System.Windows.Forms.Button()
        Me.cmd_Excluir = New System.Windows.Forms.Button()
        Me.cmd_Localizar = New System.Windows.Forms.Button()
        Me.cmd_Cancelar = New System.Windows.Forms.Button()
        Me.fra_Ordem = New System.Windows.Forms.GroupBox()
        Me.cmd_OrdNome = New System.Windows.Forms.Button()
        Me.cmd_OrdCodigo = New System.Windows.Forms.Button()
        Me.fra_Movimentacao = New System.Windows.Forms.GroupBox()
        Me.cmd_Anterior = New System.Windows.Forms.Button()
        Me.cmd_Proximo = New System.Windows.Forms.Button()
        Me.cmd_Primeiro = New System.Windows.Forms.Button()
        Me.cmd_Ultimo = New System.Windows.Forms.Button()
        Me.txt_PORCIR = New System.Windows.Forms.TextBox()
        Me.txt_AUXCIR = New System.Windows.Forms.TextBox()
        Me.txt_QCHCIR = New System.Windows.Forms.TextBox()
        Me.cbo_ESPECI = New System.Windows.Forms.ComboBox()
        Me.txt_CODCIR = New System.Windows.Forms.TextBox()
        Me.txt_AMBCIR = New System.Windows.Forms.TextBox()
        Me.txt_NOMCIR = New System.Windows.Forms.TextBox()
        Me.lbl_TabCir = New System.Windows.Forms.Label()
        Me.lbl_porteanestesico = New System.Windows.Forms.Label()
        Me.lbl_numeroauxiliares = New System.Windows.Forms.Label()
        Me.lbl_qtdCH = New System.Windows.Forms.Label()
        Me.lbl_Especialidade = New System.Windows.Forms.Label()
        Me.lbl_complemento = New System.Windows.Forms.Label()
        Me.lbl_AMB = New System.Windows.Forms.Label()
        Me.lbl_Nome = New System.Windows.Forms.Label()
        Me.fra_Manutencao.SuspendLayout()
        Me.fra_Ordem.SuspendLayout()
        Me.fra_Movimentacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo_TABCIR
        '
        Me.cbo_TABCIR.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_TABCIR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_TABCIR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_TABCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_TABCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_TABCIR.Location = New System.Drawing.Point(433, 82)
        Me.cbo_TABCIR.Name = "cbo_TABCIR"
        Me.cbo_TABCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_TABCIR.Size = New System.Drawing.Size(103, 23)
        Me.cbo_TABCIR.TabIndex = 15
        '
        'cmd_Importar
        '
        Me.cmd_Importar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Importar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Importar.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmd_Importar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Importar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Importar.Location = New System.Drawing.Point(444, 119)
        Me.cmd_Importar.Name = "cmd_Importar"
        Me.cmd_Importar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Importar.Size = New System.Drawing.Size(81, 22)
        Me.cmd_Importar.TabIndex = 32
        Me.cmd_Importar.Text = "Importar"
        Me.cmd_Importar.UseVisualStyleBackColor = False
        '
        'cmd_Fechar
        '
        Me.cmd_Fechar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fechar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Fechar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Fechar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Fechar.Location = New System.Drawing.Point(444, 153)
        Me.cmd_Fechar.Name = "cmd_Fechar"
        Me.cmd_Fechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Fechar.Size = New System.Drawing.Size(81, 29)
        Me.cmd_Fechar.TabIndex = 31
        Me.cmd_Fechar.Text = "&Fechar"
        Me.cmd_Fechar.UseVisualStyleBackColor = False
        '
        'fra_Manutencao
        '
        Me.fra_Manutencao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Manutencao.Controls.Add(Me.cmd_Incluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Modificar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Salvar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Excluir)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Localizar)
        Me.fra_Manutencao.Controls.Add(Me.cmd_Cancelar)
        Me.fra_Manutencao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Manutencao.Location = New System.Drawing.Point(224, 112)
        Me.fra_Manutencao.Name = "fra_Manutencao"
        Me.fra_Manutencao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Manutencao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Manutencao.Size = New System.Drawing.Size(197, 71)
        Me.fra_Manutencao.TabIndex = 24
        Me.fra_Manutencao.TabStop = False
        Me.fra_Manutencao.Text = "Manutenção"
        '
        'cmd_Incluir
        '
        Me.cmd_Incluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Incluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Incluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Incluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Incluir.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Incluir.Name = "cmd_Incluir"
        Me.cmd_Incluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Incluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Incluir.TabIndex = 25
        Me.cmd_Incluir.Text = "&Incluir"
        Me.cmd_Incluir.UseVisualStyleBackColor = False
        '
        'cmd_Modificar
        '
        Me.cmd_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Modificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Modificar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Modificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Modificar.Location = New System.Drawing.Point(68, 21)
        Me.cmd_Modificar.Name = "cmd_Modificar"
        Me.cmd_Modificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Modificar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Modificar.TabIndex = 26
        Me.cmd_Modificar.Text = "&Modificar"
        Me.cmd_Modificar.UseVisualStyleBackColor = False
        '
        'cmd_Salvar
        '
        Me.cmd_Salvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Salvar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salvar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Salvar.Location = New System.Drawing.Point(128, 21)
        Me.cmd_Salvar.Name = "cmd_Salvar"
        Me.cmd_Salvar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Salvar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Salvar.TabIndex = 29
        Me.cmd_Salvar.Text = "&Salvar"
        Me.cmd_Salvar.UseVisualStyleBackColor = False
        '
        'cmd_Excluir
        '
        Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Excluir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Excluir.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Excluir.Name = "cmd_Excluir"
        Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Excluir.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Excluir.TabIndex = 27
        Me.cmd_Excluir.Text = "&Excluir"
        Me.cmd_Excluir.UseVisualStyleBackColor = False
        '
        'cmd_Localizar
        '
        Me.cmd_Localizar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Localizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Localizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Localizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Localizar.Location = New System.Drawing.Point(68, 42)
        Me.cmd_Localizar.Name = "cmd_Localizar"
        Me.cmd_Localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Localizar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Localizar.TabIndex = 28
        Me.cmd_Localizar.Text = "&Localizar"
        Me.cmd_Localizar.UseVisualStyleBackColor = False
        '
        'cmd_Cancelar
        '
        Me.cmd_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Cancelar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Cancelar.Location = New System.Drawing.Point(128, 42)
        Me.cmd_Cancelar.Name = "cmd_Cancelar"
        Me.cmd_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Cancelar.Size = New System.Drawing.Size(61, 22)
        Me.cmd_Cancelar.TabIndex = 30
        Me.cmd_Cancelar.Text = "&Cancelar"
        Me.cmd_Cancelar.UseVisualStyleBackColor = False
        '
        'fra_Ordem
        '
        Me.fra_Ordem.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdNome)
        Me.fra_Ordem.Controls.Add(Me.cmd_OrdCodigo)
        Me.fra_Ordem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Ordem.Location = New System.Drawing.Point(144, 112)
        Me.fra_Ordem.Name = "fra_Ordem"
        Me.fra_Ordem.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Ordem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Ordem.Size = New System.Drawing.Size(73, 71)
        Me.fra_Ordem.TabIndex = 21
        Me.fra_Ordem.TabStop = False
        Me.fra_Ordem.Text = "Ordem"
        '
        'cmd_OrdNome
        '
        Me.cmd_OrdNome.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdNome.Location = New System.Drawing.Point(8, 21)
        Me.cmd_OrdNome.Name = "cmd_OrdNome"
        Me.cmd_OrdNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdNome.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdNome.TabIndex = 22
        Me.cmd_OrdNome.Text = "&Nome"
        Me.cmd_OrdNome.UseVisualStyleBackColor = False
        '
        'cmd_OrdCodigo
        '
        Me.cmd_OrdCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_OrdCodigo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_OrdCodigo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OrdCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_OrdCodigo.Location = New System.Drawing.Point(8, 42)
        Me.cmd_OrdCodigo.Name = "cmd_OrdCodigo"
        Me.cmd_OrdCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_OrdCodigo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_OrdCodigo.TabIndex = 23
        Me.cmd_OrdCodigo.Text = "&Código"
        Me.cmd_OrdCodigo.UseVisualStyleBackColor = False
        '
        'fra_Movimentacao
        '
        Me.fra_Movimentacao.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Anterior)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Proximo)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Primeiro)
        Me.fra_Movimentacao.Controls.Add(Me.cmd_Ultimo)
        Me.fra_Movimentacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Movimentacao.Location = New System.Drawing.Point(8, 112)
        Me.fra_Movimentacao.Name = "fra_Movimentacao"
        Me.fra_Movimentacao.Padding = New System.Windows.Forms.Padding(0)
        Me.fra_Movimentacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Movimentacao.Size = New System.Drawing.Size(129, 71)
        Me.fra_Movimentacao.TabIndex = 16
        Me.fra_Movimentacao.TabStop = False
        Me.fra_Movimentacao.Text = "Movimentação"
        '
        'cmd_Anterior
        '
        Me.cmd_Anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Anterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Anterior.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Anterior.Location = New System.Drawing.Point(8, 21)
        Me.cmd_Anterior.Name = "cmd_Anterior"
        Me.cmd_Anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Anterior.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Anterior.TabIndex = 17
        Me.cmd_Anterior.Text = "&Anterior"
        Me.cmd_Anterior.UseVisualStyleBackColor = False
        '
        'cmd_Proximo
        '
        Me.cmd_Proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Proximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Proximo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Proximo.Location = New System.Drawing.Point(64, 21)
        Me.cmd_Proximo.Name = "cmd_Proximo"
        Me.cmd_Proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Proximo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Proximo.TabIndex = 18
        Me.cmd_Proximo.Text = "&Próximo"
        Me.cmd_Proximo.UseVisualStyleBackColor = False
        '
        'cmd_Primeiro
        '
        Me.cmd_Primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Primeiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Primeiro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Primeiro.Location = New System.Drawing.Point(8, 42)
        Me.cmd_Primeiro.Name = "cmd_Primeiro"
        Me.cmd_Primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Primeiro.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Primeiro.TabIndex = 19
        Me.cmd_Primeiro.Text = "Primeiro"
        Me.cmd_Primeiro.UseVisualStyleBackColor = False
        '
        'cmd_Ultimo
        '
        Me.cmd_Ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Ultimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Ultimo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Ultimo.Location = New System.Drawing.Point(64, 42)
        Me.cmd_Ultimo.Name = "cmd_Ultimo"
        Me.cmd_Ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Ultimo.Size = New System.Drawing.Size(57, 22)
        Me.cmd_Ultimo.TabIndex = 20
        Me.cmd_Ultimo.Text = "Último"
        Me.cmd_Ultimo.UseVisualStyleBackColor = False
        '
        'txt_PORCIR
        '
        Me.txt_PORCIR.AcceptsReturn = True
        Me.txt_PORCIR.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PORCIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PORCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PORCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PORCIR.Location = New System.Drawing.Point(364, 84)
        Me.txt_PORCIR.MaxLength = 2
        Me.txt_PORCIR.Name = "txt_PORCIR"
        Me.txt_PORCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_PORCIR.Size = New System.Drawing.Size(24, 21)
        Me.txt_PORCIR.TabIndex = 13
        Me.txt_PORCIR.Text = "POR"
        '
        'txt_AUXCIR
        '
        Me.txt_AUXCIR.AcceptsReturn = True
        Me.txt_AUXCIR.BackColor = System.Drawing.SystemColors.Window
        Me.txt_AUXCIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_AUXCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AUXCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AUXCIR.Location = New System.Drawing.Point(237, 84)
        Me.txt_AUXCIR.MaxLength = 3
        Me.txt_AUXCIR.Name = "txt_AUXCIR"
        Me.txt_AUXCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_AUXCIR.Size = New System.Drawing.Size(30, 21)
        Me.txt_AUXCIR.TabIndex = 11
        Me.txt_AUXCIR.Text = "AUX"
        '
        'txt_QCHCIR
        '
        Me.txt_QCHCIR.AcceptsReturn = True
        Me.txt_QCHCIR.BackColor = System.Drawing.SystemColors.Window
        Me.txt_QCHCIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_QCHCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_QCHCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_QCHCIR.Location = New System.Drawing.Point(85, 83)
        Me.txt_QCHCIR.MaxLength = 9
        Me.txt_QCHCIR.Name = "txt_QCHCIR"
        Me.txt_QCHCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_QCHCIR.Size = New System.Drawing.Size(75, 21)
        Me.txt_QCHCIR.TabIndex = 9
        Me.txt_QCHCIR.Text = "QCH"
        Me.txt_QCHCIR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo_ESPECI
        '
        Me.cbo_ESPECI.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_ESPECI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbo_ESPECI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ESPECI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_ESPECI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_ESPECI.Location = New System.Drawing.Point(304, 14)
        Me.cbo_ESPECI.Name = "cbo_ESPECI"
        Me.cbo_ESPECI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_ESPECI.Size = New System.Drawing.Size(233, 23)
        Me.cbo_ESPECI.TabIndex = 5
        '
        'txt_CODCIR
        '
        Me.txt_CODCIR.AcceptsReturn = True
        Me.txt_CODCIR.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CODCIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_CODCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CODCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_CODCIR.Location = New System.Drawing.Point(182, 14)
        Me.txt_CODCIR.MaxLength = 1
        Me.txt_CODCIR.Name = "txt_CODCIR"
        Me.txt_CODCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CODCIR.Size = New System.Drawing.Size(20, 21)
        Me.txt_CODCIR.TabIndex = 3
        Me.txt_CODCIR.Text = "C"
        '
        'txt_AMBCIR
        '
        Me.txt_AMBCIR.AcceptsReturn = True
        Me.txt_AMBCIR.BackColor = System.Drawing.SystemColors.Window
        Me.txt_AMBCIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_AMBCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AMBCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AMBCIR.Location = New System.Drawing.Point(49, 14)
        Me.txt_AMBCIR.MaxLength = 12
        Me.txt_AMBCIR.Name = "txt_AMBCIR"
        Me.txt_AMBCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_AMBCIR.Size = New System.Drawing.Size(90, 21)
        Me.txt_AMBCIR.TabIndex = 1
        Me.txt_AMBCIR.Text = "AMB"
        '
        'txt_NOMCIR
        '
        Me.txt_NOMCIR.AcceptsReturn = True
        Me.txt_NOMCIR.BackColor = System.Drawing.SystemColors.Window
        Me.txt_NOMCIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_NOMCIR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NOMCIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_NOMCIR.Location = New System.Drawing.Point(48, 49)
        Me.txt_NOMCIR.MaxLength = 60
        Me.txt_NOMCIR.Name = "txt_NOMCIR"
        Me.txt_NOMCIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_NOMCIR.Size = New System.Drawing.Size(488, 21)
        Me.txt_NOMCIR.TabIndex = 7
        Me.txt_NOMCIR.Text = "NOM"
        '
        'lbl_TabCir
        '
        Me.lbl_TabCir.AutoSize = True
        Me.lbl_TabCir.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TabCir.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TabCir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TabCir.Location = New System.Drawing.Point(390, 84)
        Me.lbl_TabCir.Name = "lbl_TabCir"
        Me.lbl_TabCir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_TabCir.Size = New System.Drawing.Size(43, 13)
        Me.lbl_TabCir.TabIndex = 14
        Me.lbl_TabCir.Text = "Tabela:"
        '
        'lbl_porteanestesico
        '
        Me.lbl_porteanestesico.AutoSize = True
        Me.lbl_porteanestesico.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_porteanestesico.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_porteanestesico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_porteanestesico.Location = New System.Drawing.Point(273, 84)
        Me.lbl_porteanestesico.Name = "lbl_porteanestesico"
        Me.lbl_porteanestesico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_porteanestesico.Size = New System.Drawing.Size(90, 13)
        Me.lbl_porteanestesico.TabIndex = 12
        Me.lbl_porteanestesico.Text = "Porte Anestésico:"
        '
        'lbl_numeroauxiliares
        '
        Me.lbl_numeroauxiliares.AutoSize = True
        Me.lbl_numeroauxiliares.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_numeroauxiliares.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_numeroauxiliares.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_numeroauxiliares.Location = New System.Drawing.Point(162, 84)
        Me.lbl_numeroauxiliares.Name = "lbl_numeroauxiliares"
        Me.lbl_numeroauxiliares.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_numeroauxiliares.Size = New System.Drawing.Size(74, 13)
        Me.lbl_numeroauxiliares.TabIndex = 10
        Me.lbl_numeroauxiliares.Text = "No. Auxiliares:"
        '
        'lbl_qtdCH
        '
        Me.lbl_qtdCH.AutoSize = True
        Me.lbl_qtdCH.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_qtdCH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_qtdCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_qtdCH.Location = New System.Drawing.Point(6, 84)
        Me.lbl_qtdCH.Name = "lbl_qtdCH"
        Me.lbl_qtdCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_qtdCH.Size = New System.Drawing.Size(79, 13)
        Me.lbl_qtdCH.TabIndex = 8
        Me.lbl_qtdCH.Text = "Quant de CH's:"
        '
        'lbl_Especialidade
        '
        Me.lbl_Especialidade.AutoSize = True
        Me.lbl_Especialidade.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Especialidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Especialidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Especialidade.Location = New System.Drawing.Point(228, 17)
        Me.lbl_Especialidade.Name = "lbl_Especialidade"
        Me.lbl_Especialidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Especialidade.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Especialidade.TabIndex = 4
        Me.lbl_Especialidade.Text = "Especialidade:"
        '
        'lbl_complemento
        '
        Me.lbl_complemento.AutoSize = True
        Me.lbl_complemento.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_complemento.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_complemento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_complemento.Location = New System.Drawing.Point(141, 17)
        Me.lbl_complemento.Name = "lbl_complemento"
        Me.lbl_complemento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_complemento.Size = New System.Drawing.Size(42, 13)
        Me.lbl_complemento.TabIndex = 2
        Me.lbl_complemento.Text = "Compl.:"
        '
        'lbl_AMB
        '
        Me.lbl_AMB.AutoSize = True
        Me.lbl_AMB.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_AMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_AMB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_AMB.Location = New System.Drawing.Point(6, 17)
        Me.lbl_AMB.Name = "lbl_AMB"
        Me.lbl_AMB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_AMB.Size = New System.Drawing.Size(43, 13)
        Me.lbl_AMB.TabIndex = 0
        Me.lbl_AMB.Text = "Código:"
        '
        'lbl_Nome
        '
        Me.lbl_Nome.AutoSize = True
        Me.lbl_Nome.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Nome.Location = New System.Drawing.Point(6, 49)
        Me.lbl_Nome.Name = "lbl_Nome"
        Me.lbl_Nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Nome.Size = New System.Drawing.Size(38, 13)
        Me.lbl_Nome.TabIndex = 6
        Me.lbl_Nome.Text = "Nome:"
        '
        'frm_TratCirurgicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmd_Fechar
        Me.ClientSize = New System.Drawing.Size(545, 192)
        Me.Controls.Add(Me.cbo_TABCIR)
        Me.Controls.Add(Me.cmd_Importar)
        Me.Controls.Add(Me.cmd_Fechar)
        Me.Controls.Add(Me.fra_Manutencao)
        Me.Controls.Add(Me.fra_Ordem)
        Me.Controls.Add(Me.fra_Movimentacao)
        Me.Controls.Add(Me.txt_PORCIR)
        Me.Controls.Add(Me.txt_AUXCIR)
        Me.Controls.Add(Me.txt_QCHCIR)
        Me.Controls.Add(Me.cbo_ESPECI)
        Me.Controls.Add(Me.txt_CODCIR)
        Me.Controls.Add(Me.txt_AMBCIR)
        Me.Controls.Add(Me.txt_NOMCIR)
        Me.Controls.Add(Me.lbl_TabCir)
        Me.Controls.Add(Me.lbl_porteanestesico)
        Me.Controls.Add(Me.lbl_numeroauxiliares)
        Me.Controls.Add(Me.lbl_qtdCH)
        Me.Controls.Add(Me.lbl_Especialidade)
        Me.Controls.Add(Me.lbl_complemento)
        Me.Controls.Add(Me.lbl_AMB)
        Me.Controls.Add(Me.lbl_Nome)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(51, 113)
        Me.MaximizeBox = False
        Me.Name = "frm_TratCirurgicos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Tratamentos Cirúrgicos"
        Me.fra_Manutencao.ResumeLayout(False)
        Me.fra_Ordem.ResumeLayout(False)
        Me.fra_Movimentacao.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class

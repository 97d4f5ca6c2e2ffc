Partial Class frm_TISS
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

		Me.cbo_GuiaSEno1.Size = New System.Drawing.Size(44, 23)
		Me.cbo_GuiaSEno1.TabIndex = 174
		Me.cbo_GuiaSEno2.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_GuiaSEno2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_GuiaSEno2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_GuiaSEno2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_GuiaSEno2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_GuiaSEno2.Location = New System.Drawing.Point(592, 65)
		Me.cbo_GuiaSEno2.Name = "cbo_GuiaSEno2"
		Me.cbo_GuiaSEno2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_GuiaSEno2.Size = New System.Drawing.Size(44, 23)
		Me.cbo_GuiaSEno2.TabIndex = 177
		Me.cbo_GuiaSEno3.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_GuiaSEno3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_GuiaSEno3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_GuiaSEno3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_GuiaSEno3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_GuiaSEno3.Location = New System.Drawing.Point(592, 89)
		Me.cbo_GuiaSEno3.Name = "cbo_GuiaSEno3"
		Me.cbo_GuiaSEno3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_GuiaSEno3.Size = New System.Drawing.Size(44, 23)
		Me.cbo_GuiaSEno3.TabIndex = 180
		Me.cbo_GuiaSEno4.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_GuiaSEno4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_GuiaSEno4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_GuiaSEno4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_GuiaSEno4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_GuiaSEno4.Location = New System.Drawing.Point(592, 113)
		Me.cbo_GuiaSEno4.Name = "cbo_GuiaSEno4"
		Me.cbo_GuiaSEno4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_GuiaSEno4.Size = New System.Drawing.Size(44, 23)
		Me.cbo_GuiaSEno4.TabIndex = 183
		Me.txt_ObservacaoSE.AcceptsReturn = True
		Me.txt_ObservacaoSE.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ObservacaoSE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ObservacaoSE.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ObservacaoSE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ObservacaoSE.Location = New System.Drawing.Point(172, 284)
		Me.txt_ObservacaoSE.MaxLength = 160
		Me.txt_ObservacaoSE.Multiline = True
		Me.txt_ObservacaoSE.Name = "txt_ObservacaoSE"
		Me.txt_ObservacaoSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ObservacaoSE.Size = New System.Drawing.Size(486, 38)
		Me.txt_ObservacaoSE.TabIndex = 185
		Me.cbo_CaraterSolicitacao.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_CaraterSolicitacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_CaraterSolicitacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_CaraterSolicitacao.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_CaraterSolicitacao.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_CaraterSolicitacao.Location = New System.Drawing.Point(171, 60)
		Me.cbo_CaraterSolicitacao.Name = "cbo_CaraterSolicitacao"
		Me.cbo_CaraterSolicitacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_CaraterSolicitacao.Size = New System.Drawing.Size(151, 23)
		Me.cbo_CaraterSolicitacao.TabIndex = 163
		Me.cbo_TipoAtendimento.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TipoAtendimento.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TipoAtendimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TipoAtendimento.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TipoAtendimento.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TipoAtendimento.Location = New System.Drawing.Point(515, 60)
		Me.cbo_TipoAtendimento.Name = "cbo_TipoAtendimento"
		Me.cbo_TipoAtendimento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TipoAtendimento.Size = New System.Drawing.Size(145, 23)
		Me.cbo_TipoAtendimento.TabIndex = 165
		Me.txt_IndicacaoClinicaSE.AcceptsReturn = True
		Me.txt_IndicacaoClinicaSE.BackColor = System.Drawing.SystemColors.Window
		Me.txt_IndicacaoClinicaSE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_IndicacaoClinicaSE.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_IndicacaoClinicaSE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_IndicacaoClinicaSE.Location = New System.Drawing.Point(145, 92)
		Me.txt_IndicacaoClinicaSE.MaxLength = 80
		Me.txt_IndicacaoClinicaSE.Multiline = True
		Me.txt_IndicacaoClinicaSE.Name = "txt_IndicacaoClinicaSE"
		Me.txt_IndicacaoClinicaSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_IndicacaoClinicaSE.Size = New System.Drawing.Size(514, 22)
		Me.txt_IndicacaoClinicaSE.TabIndex = 167
		Me.lbl_obsSE.AutoSize = True
		Me.lbl_obsSE.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_obsSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_obsSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_obsSE.Location = New System.Drawing.Point(50, 289)
		Me.lbl_obsSE.Name = "lbl_obsSE"
		Me.lbl_obsSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_obsSE.Size = New System.Drawing.Size(117, 13)
		Me.lbl_obsSE.TabIndex = 184
		Me.lbl_obsSE.Text = "Observação (opcional):"
		Me.lbl_CaraterSolicitacao.AutoSize = True
		Me.lbl_CaraterSolicitacao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_CaraterSolicitacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_CaraterSolicitacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_CaraterSolicitacao.Location = New System.Drawing.Point(46, 64)
		Me.lbl_CaraterSolicitacao.Name = "lbl_CaraterSolicitacao"
		Me.lbl_CaraterSolicitacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_CaraterSolicitacao.Size = New System.Drawing.Size(114, 13)
		Me.lbl_CaraterSolicitacao.TabIndex = 162
		Me.lbl_CaraterSolicitacao.Text = "Caráter da Solicitação:"
		Me.lbl_TipoAtendimento.AutoSize = True
		Me.lbl_TipoAtendimento.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_TipoAtendimento.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_TipoAtendimento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_TipoAtendimento.Location = New System.Drawing.Point(401, 63)
		Me.lbl_TipoAtendimento.Name = "lbl_TipoAtendimento"
		Me.lbl_TipoAtendimento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_TipoAtendimento.Size = New System.Drawing.Size(108, 13)
		Me.lbl_TipoAtendimento.TabIndex = 164
		Me.lbl_TipoAtendimento.Text = "Tipo de Atendimento:"
		Me.lbl_IndicacaoClinicaSE.AutoSize = True
		Me.lbl_IndicacaoClinicaSE.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_IndicacaoClinicaSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_IndicacaoClinicaSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_IndicacaoClinicaSE.Location = New System.Drawing.Point(47, 95)
		Me.lbl_IndicacaoClinicaSE.Name = "lbl_IndicacaoClinicaSE"
		Me.lbl_IndicacaoClinicaSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_IndicacaoClinicaSE.Size = New System.Drawing.Size(93, 13)
		Me.lbl_IndicacaoClinicaSE.TabIndex = 166
		Me.lbl_IndicacaoClinicaSE.Text = "Indicação Clínica:"
		Me.lbl_Data.AutoSize = True
		Me.lbl_Data.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Data.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Data.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Data.Location = New System.Drawing.Point(532, 35)
		Me.lbl_Data.Name = "lbl_Data"
		Me.lbl_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Data.Size = New System.Drawing.Size(33, 13)
		Me.lbl_Data.TabIndex = 160
		Me.lbl_Data.Text = "Data:"
		Me._tab_Guias_TabPage4.Controls.Add(Me.Label9)
		Me._tab_Guias_TabPage4.Controls.Add(Me.lbl_obsSI)
		Me._tab_Guias_TabPage4.Controls.Add(Me.lbl_CaraterInternacaO)
		Me._tab_Guias_TabPage4.Controls.Add(Me.lbl_TipoInternacao)
		Me._tab_Guias_TabPage4.Controls.Add(Me.lbl_RegimeInternacao)
		Me._tab_Guias_TabPage4.Controls.Add(Me.lbl_QtdDiarias)
		Me._tab_Guias_TabPage4.Controls.Add(Me.lbl_IndicacaoClinicaSI)
		Me._tab_Guias_TabPage4.Controls.Add(Me.txt_DataAdmissao)
		Me._tab_Guias_TabPage4.Controls.Add(Me.txt_ObservacaoSI)
		Me._tab_Guias_TabPage4.Controls.Add(Me.cbo_CaraterInternacao)
		Me._tab_Guias_TabPage4.Controls.Add(Me.cbo_TipoInternacao)
		Me._tab_Guias_TabPage4.Controls.Add(Me.cbo_RegimeInternacao)
		Me._tab_Guias_TabPage4.Controls.Add(Me.txt_QtdDiarias)
		Me._tab_Guias_TabPage4.Controls.Add(Me.txt_IndicacaoClinicaSI)
		Me._tab_Guias_TabPage4.Controls.Add(Me.frm_SI)
		Me._tab_Guias_TabPage4.Location = New System.Drawing.Point(4, 31)
		Me._tab_Guias_TabPage4.Name = "_tab_Guias_TabPage4"
		Me._tab_Guias_TabPage4.Size = New System.Drawing.Size(709, 356)
		Me._tab_Guias_TabPage4.TabIndex = 4
		Me._tab_Guias_TabPage4.Text = "Solicitação de Internação"
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(52, 272)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(191, 13)
		Me.Label9.TabIndex = 209
		Me.Label9.Text = "Data Provável da Admissão Hospitalar:"
		Me.lbl_obsSI.AutoSize = True
		Me.lbl_obsSI.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_obsSI.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_obsSI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_obsSI.Location = New System.Drawing.Point(52, 308)
		Me.lbl_obsSI.Name = "lbl_obsSI"
		Me.lbl_obsSI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_obsSI.Size = New System.Drawing.Size(117, 13)
		Me.lbl_obsSI.TabIndex = 209
		Me.lbl_obsSI.Text = "Observação (opcional):"
		Me.lbl_CaraterInternacaO.AutoSize = True
		Me.lbl_CaraterInternacaO.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_CaraterInternacaO.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_CaraterInternacaO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_CaraterInternacaO.Location = New System.Drawing.Point(50, 20)
		Me.lbl_CaraterInternacaO.Name = "lbl_CaraterInternacaO"
		Me.lbl_CaraterInternacaO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_CaraterInternacaO.Size = New System.Drawing.Size(113, 13)
		Me.lbl_CaraterInternacaO.TabIndex = 186
		Me.lbl_CaraterInternacaO.Text = "Caráter de Internação:"
		Me.lbl_TipoInternacao.AutoSize = True
		Me.lbl_TipoInternacao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_TipoInternacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_TipoInternacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_TipoInternacao.Location = New System.Drawing.Point(422, 20)
		Me.lbl_TipoInternacao.Name = "lbl_TipoInternacao"
		Me.lbl_TipoInternacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_TipoInternacao.Size = New System.Drawing.Size(100, 13)
		Me.lbl_TipoInternacao.TabIndex = 188
		Me.lbl_TipoInternacao.Text = "Tipo de Internação:"
		Me.lbl_RegimeInternacao.AutoSize = True
		Me.lbl_RegimeInternacao.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_RegimeInternacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_RegimeInternacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_RegimeInternacao.Location = New System.Drawing.Point(50, 48)
		Me.lbl_RegimeInternacao.Name = "lbl_RegimeInternacao"
		Me.lbl_RegimeInternacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_RegimeInternacao.Size = New System.Drawing.Size(115, 13)
		Me.lbl_RegimeInternacao.TabIndex = 190
		Me.lbl_RegimeInternacao.Text = "Regime de Internação:"
		Me.lbl_QtdDiarias.AutoSize = True
		Me.lbl_QtdDiarias.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_QtdDiarias.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_QtdDiarias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_QtdDiarias.Location = New System.Drawing.Point(466, 50)
		Me.lbl_QtdDiarias.Name = "lbl_QtdDiarias"
		Me.lbl_QtdDiarias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_QtdDiarias.Size = New System.Drawing.Size(165, 13)
		Me.lbl_QtdDiarias.TabIndex = 192
		Me.lbl_QtdDiarias.Text = "Quantidade de diárias solicitadas:"
		Me.lbl_IndicacaoClinicaSI.AutoSize = True
		Me.lbl_IndicacaoClinicaSI.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_IndicacaoClinicaSI.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_IndicacaoClinicaSI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_IndicacaoClinicaSI.Location = New System.Drawing.Point(50, 80)
		Me.lbl_IndicacaoClinicaSI.Name = "lbl_IndicacaoClinicaSI"
		Me.lbl_IndicacaoClinicaSI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_IndicacaoClinicaSI.Size = New System.Drawing.Size(93, 13)
		Me.lbl_IndicacaoClinicaSI.TabIndex = 194
		Me.lbl_IndicacaoClinicaSI.Text = "Indicação Clínica:"
		Me.txt_DataAdmissao.AllowPromptAsInput = False
		Me.txt_DataAdmissao.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DataAdmissao.Location = New System.Drawing.Point(249, 268)
		Me.txt_DataAdmissao.Mask = "99/99/9999"
		Me.txt_DataAdmissao.Name = "txt_DataAdmissao"
		Me.txt_DataAdmissao.Size = New System.Drawing.Size(75, 21)
		Me.txt_DataAdmissao.TabIndex = 208
		Me.txt_ObservacaoSI.AcceptsReturn = True
		Me.txt_ObservacaoSI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_ObservacaoSI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_ObservacaoSI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_ObservacaoSI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_ObservacaoSI.Location = New System.Drawing.Point(173, 303)
		Me.txt_ObservacaoSI.MaxLength = 160
		Me.txt_ObservacaoSI.Multiline = True
		Me.txt_ObservacaoSI.Name = "txt_ObservacaoSI"
		Me.txt_ObservacaoSI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_ObservacaoSI.Size = New System.Drawing.Size(487, 38)
		Me.txt_ObservacaoSI.TabIndex = 210
		Me.cbo_CaraterInternacao.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_CaraterInternacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_CaraterInternacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_CaraterInternacao.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_CaraterInternacao.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_CaraterInternacao.Location = New System.Drawing.Point(172, 16)
		Me.cbo_CaraterInternacao.Name = "cbo_CaraterInternacao"
		Me.cbo_CaraterInternacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_CaraterInternacao.Size = New System.Drawing.Size(151, 23)
		Me.cbo_CaraterInternacao.TabIndex = 187
		Me.cbo_TipoInternacao.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TipoInternacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TipoInternacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TipoInternacao.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TipoInternacao.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TipoInternacao.Location = New System.Drawing.Point(527, 17)
		Me.cbo_TipoInternacao.Name = "cbo_TipoInternacao"
		Me.cbo_TipoInternacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TipoInternacao.Size = New System.Drawing.Size(132, 23)
		Me.cbo_TipoInternacao.TabIndex = 189
		Me.cbo_RegimeInternacao.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_RegimeInternacao.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_RegimeInternacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_RegimeInternacao.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_RegimeInternacao.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_RegimeInternacao.Location = New System.Drawing.Point(172, 47)
		Me.cbo_RegimeInternacao.Name = "cbo_RegimeInternacao"
		Me.cbo_RegimeInternacao.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_RegimeInternacao.Size = New System.Drawing.Size(150, 23)
		Me.cbo_RegimeInternacao.TabIndex = 191
		Me.txt_QtdDiarias.AcceptsReturn = True
		Me.txt_QtdDiarias.BackColor = System.Drawing.SystemColors.Window
		Me.txt_QtdDiarias.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_QtdDiarias.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_QtdDiarias.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_QtdDiarias.Location = New System.Drawing.Point(637, 47)
		Me.txt_QtdDiarias.MaxLength = 2
		Me.txt_QtdDiarias.Name = "txt_QtdDiarias"
		Me.txt_QtdDiarias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_QtdDiarias.Size = New System.Drawing.Size(22, 21)
		Me.txt_QtdDiarias.TabIndex = 193
		Me.txt_QtdDiarias.Text = "00"
		Me.txt_IndicacaoClinicaSI.AcceptsReturn = True
		Me.txt_IndicacaoClinicaSI.BackColor = System.Drawing.SystemColors.Window
		Me.txt_IndicacaoClinicaSI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_IndicacaoClinicaSI.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_IndicacaoClinicaSI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_IndicacaoClinicaSI.Location = New System.Drawing.Point(146, 78)
		Me.txt_IndicacaoClinicaSI.MaxLength = 80
		Me.txt_IndicacaoClinicaSI.Multiline = True
		Me.txt_IndicacaoClinicaSI.Name = "txt_IndicacaoClinicaSI"
		Me.txt_IndicacaoClinicaSI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_IndicacaoClinicaSI.Size = New System.Drawing.Size(514, 22)
		Me.txt_IndicacaoClinicaSI.TabIndex = 195
		Me.frm_SI.BackColor = System.Drawing.SystemColors.Control
		Me.frm_SI.Controls.Add(Me.cbo_NUMPRO9)
		Me.frm_SI.Controls.Add(Me.cbo_NUMPRO8)
		Me.frm_SI.Controls.Add(Me.cbo_TIPPRO9)
		Me.frm_SI.Controls.Add(Me.cbo_TIPPRO8)
		Me.frm_SI.Controls.Add(Me.cbo_TIPPRO7)
		Me.frm_SI.Controls.Add(Me.cbo_TIPPRO6)
		Me.frm_SI.Controls.Add(Me.cbo_TIPPRO5)
		Me.frm_SI.Controls.Add(Me.cbo_NUMPRO7)
		Me.frm_SI.Controls.Add(Me.cbo_NUMPRO6)
		Me.frm_SI.Controls.Add(Me.cbo_NUMPRO5)
		Me.frm_SI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frm_SI.Location = New System.Drawing.Point(54, 110)
		Me.frm_SI.Name = "frm_SI"
		Me.frm_SI.Padding = New System.Windows.Forms.Padding(0)
		Me.frm_SI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frm_SI.Size = New System.Drawing.Size(606, 147)
		Me.frm_SI.TabIndex = 196
		Me.frm_SI.TabStop = False
		Me.frm_SI.Text = "Procedimentos Solicitados (Tipo / Descrição): "
		Me.cbo_NUMPRO9.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO9.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_NUMPRO9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO9.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO9.Location = New System.Drawing.Point(134, 115)
		Me.cbo_NUMPRO9.Name = "cbo_NUMPRO9"
		Me.cbo_NUMPRO9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO9.Size = New System.Drawing.Size(454, 23)
		Me.cbo_NUMPRO9.TabIndex = 206
		Me.cbo_NUMPRO8.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO8.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_NUMPRO8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO8.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO8.Location = New System.Drawing.Point(134, 90)
		Me.cbo_NUMPRO8.Name = "cbo_NUMPRO8"
		Me.cbo_NUMPRO8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO8.Size = New System.Drawing.Size(454, 23)
		Me.cbo_NUMPRO8.TabIndex = 204
		Me.cbo_TIPPRO9.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO9.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TIPPRO9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO9.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO9.Location = New System.Drawing.Point(19, 114)
		Me.cbo_TIPPRO9.Name = "cbo_TIPPRO9"
		Me.cbo_TIPPRO9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO9.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO9.TabIndex = 205
		Me.cbo_TIPPRO8.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO8.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TIPPRO8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO8.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO8.Location = New System.Drawing.Point(19, 90)
		Me.cbo_TIPPRO8.Name = "cbo_TIPPRO8"
		Me.cbo_TIPPRO8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO8.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO8.TabIndex = 203
		Me.cbo_TIPPRO7.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO7.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TIPPRO7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO7.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO7.Location = New System.Drawing.Point(19, 66)
		Me.cbo_TIPPRO7.Name = "cbo_TIPPRO7"
		Me.cbo_TIPPRO7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO7.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO7.TabIndex = 201
		Me.cbo_TIPPRO6.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TIPPRO6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO6.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO6.Location = New System.Drawing.Point(19, 42)
		Me.cbo_TIPPRO6.Name = "cbo_TIPPRO6"
		Me.cbo_TIPPRO6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO6.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO6.TabIndex = 199
		Me.cbo_TIPPRO5.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_TIPPRO5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_TIPPRO5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_TIPPRO5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_TIPPRO5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_TIPPRO5.Location = New System.Drawing.Point(19, 18)
		Me.cbo_TIPPRO5.Name = "cbo_TIPPRO5"
		Me.cbo_TIPPRO5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_TIPPRO5.Size = New System.Drawing.Size(105, 23)
		Me.cbo_TIPPRO5.TabIndex = 197
		Me.cbo_NUMPRO7.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO7.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_NUMPRO7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO7.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO7.Location = New System.Drawing.Point(133, 66)
		Me.cbo_NUMPRO7.Name = "cbo_NUMPRO7"
		Me.cbo_NUMPRO7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO7.Size = New System.Drawing.Size(454, 23)
		Me.cbo_NUMPRO7.TabIndex = 202
		Me.cbo_NUMPRO6.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_NUMPRO6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO6.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO6.Location = New System.Drawing.Point(134, 42)
		Me.cbo_NUMPRO6.Name = "cbo_NUMPRO6"
		Me.cbo_NUMPRO6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO6.Size = New System.Drawing.Size(454, 23)
		Me.cbo_NUMPRO6.TabIndex = 200
		Me.cbo_NUMPRO5.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_NUMPRO5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_NUMPRO5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_NUMPRO5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_NUMPRO5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_NUMPRO5.Location = New System.Drawing.Point(134, 17)
		Me.cbo_NUMPRO5.Name = "cbo_NUMPRO5"
		Me.cbo_NUMPRO5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_NUMPRO5.Size = New System.Drawing.Size(454, 23)
		Me.cbo_NUMPRO5.TabIndex = 198
		Me.cmd_Excluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Excluir.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_Excluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Excluir.Location = New System.Drawing.Point(367, 405)
		Me.cmd_Excluir.Name = "cmd_Excluir"
		Me.cmd_Excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Excluir.Size = New System.Drawing.Size(88, 25)
		Me.cmd_Excluir.TabIndex = 214
		Me.cmd_Excluir.Text = "&Excluir"
		Me.cmd_Excluir.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(725, 440)
		Me.Controls.Add(Me.cmd_Excluir)
		Me.Controls.Add(Me.cmd_Salvar)
		Me.Controls.Add(Me.cmd_Cancelar)
		Me.Controls.Add(Me.cmd_Imprimir)
		Me.Controls.Add(Me.tab_Guias)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frm_TISS"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Guias TISS"
		Me.tab_Guias.ResumeLayout(False)
		Me._tab_Guias_TabPage0.ResumeLayout(False)
		Me._tab_Guias_TabPage0.PerformLayout()
		Me.fra_Consulta.ResumeLayout(False)
		Me.fra_Consulta.PerformLayout()
		Me._tab_Guias_TabPage1.ResumeLayout(False)
		Me._tab_Guias_TabPage1.PerformLayout()
		Me.tab_Honorarios.ResumeLayout(False)
		Me._tab_Honorarios_TabPage0.ResumeLayout(False)
		Me._tab_Honorarios_TabPage0.PerformLayout()
		Me._tab_Honorarios_TabPage1.ResumeLayout(False)
		Me._tab_Honorarios_TabPage1.PerformLayout()
		Me._tab_Guias_TabPage2.ResumeLayout(False)
		Me._tab_Guias_TabPage2.PerformLayout()
		Me._tab_Guias_TabPage3.ResumeLayout(False)
		Me._tab_Guias_TabPage3.PerformLayout()
		Me.frm_SE.ResumeLayout(False)
		Me._tab_Guias_TabPage4.ResumeLayout(False)
		Me._tab_Guias_TabPage4.PerformLayout()
		Me.frm_SI.ResumeLayout(False)
		Me.ResumeLayout(False)

    End Sub

End Class

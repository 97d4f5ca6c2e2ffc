Partial Friend Class frm_Recibos
    Inherits System.Windows.Forms.Form

    ' ABRE AS TABELAS
    Function AbrirTabelas() As Boolean

        On Error GoTo TrataErro

        SelectGer = "select top 1 * from Recibos"
        ' Keeps only the receipt with the highest NUMREC that the professional filter lets
        ' through. FiltroMedRec is spliced in as raw SQL, so TabelaMedicos must have set it before
        ' this runs.
        SelectMan = SelectGer & " where " & FiltroMedRec & " order by NUMREC desc" 'DECLARACAO DA STRING DE SELECT
        tbm_Recibos = dbg_Sistema.OpenRecordset(SelectMan, DAO.RecordsetTypeEnum.dbOpenDynaset, DAO.RecordsetOptionEnum.dbSeeChanges, DAO.LockTypeEnum.dbOptimistic) 'ABERTURA DA TABELA
        ' Opens the whole Recibos table, with no professional filter.
        tbc_Recibos = dbg_Sistema.OpenRecordset(Tabela) 'ABERTURA DA TABELA PRINCIPAL

        Return True

TrataErro:
        ' With no line number, Resume runs the failing statement again. The open is retried for as
        ' long as mdg_TrataErro returns True, and False is returned only when it gives up.
        If mdg_TrataErro(Err.Number, Err.Description, Tabela) Then Resume

        Return False

    End Function

    ' ATIVA O FILTRO DO MÉDICO E DO CONVÊNIO
    Sub AtivarFiltros()

        ' The item data is held as a Short, so professional codes must lie between -32768 and
        ' 32767.
        Dim txtPROFI As Short

        ' FILTRAGEM DO MÉDICO
        txtPROFI = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)

        ' 0 means no professional chosen, so every non-negative MEDICO matches. Otherwise shared
        ' rows and that professional's rows match, e.g. code 7 gives "(MEDICO = 0 or MEDICO = 7)".
        If txtPROFI = 0 Then
            FiltroMedTab = "MEDICO > -1 "
        Else
            FiltroMedTab = "(MEDICO = 0 or MEDICO = " & txtPROFI & ")"
        End If

        ' FILTRAGEM DA ESPECIALIDADE
        Dim txtESPEC As Short

        ' The specialty is looked up by the professional's code, so code 0 reads element 0 of
        ' vag_ESPMED.
        txtESPEC = vag_ESPMED(txtPROFI)

        ' Same rule as the professional filter: 0 lets every non-negative ESPECI through,
        ' otherwise specialty 0 is shared.
        If txtESPEC = 0 Then
            FiltroEsp = "ESPECI > -1 "
        Else
            FiltroEsp = "(ESPECI = 0 or ESPECI = " & txtESPEC & ")"
        End If
    End Sub

    ' ATUALIZA CBO DE PROFISSIONAIS
    Sub AtualizaMedicos()

        Dim WvIndNumMed As Short
        Dim WvIndCodMed As Short

        ' The code has to be saved before TabelaMedicos clears the list, because Clear drops the
        ' selection. It is 0 when nothing is selected (index -1).
        If IsNumeric(cbo_MEDPAC.SelectedIndex) = True And cbo_MEDPAC.SelectedIndex >= 0 Then
            WvIndCodMed = GetItemDataCbox(cbo_MEDPAC, cbo_MEDPAC.SelectedIndex)
        Else
            WvIndCodMed = 0
        End If

        TabelaMedicos()

        ' Reselects the same professional by code, since the rebuilt list can put it at a
        ' different index.
        cbo_MEDPAC.SelectedIndex = ProcuraMedico(WvIndCodMed)

    End Sub

    ' ATUALIZA TABELA DE PROFISSIONAIS
    Sub TabelaMedicos()

        Dim Wi As Short
        Dim Wtotreg As Short

        ' LIMPA A TABELA DE PROFISSIONAIS DE SAUDE
        cbo_MEDPAC.Items.Clear()

        ' A non-zero vag_MEDUSU ties the user to one professional. The list then holds only that
        ' professional, and receipts are limited to shared rows (MEDICO = 0) plus that
        ' professional's own.
        If vag_MEDUSU <> 0 Then

            ' INCLUSÃO DE PROFISSIONAIS DE SAÚDE
            cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(vag_MEDUSU), vag_SIGMED(vag_MEDUSU)))

            ' DEFINE FILTRO PARA PROFISSIONAL DE SAÚDE
            FiltroMedRec = "(MEDICO = 0 or MEDICO = " & vag_MEDUSU & ")"

        Else

            Wtotreg = 0

            ' The vag_ arrays are read from index 1 to vag_QTDMED, so element 0 is never listed.
            For Wi = 0 To vag_QTDMED - 1
                If operacao = "inclusão" Then
                    ' When adding a new receipt, professionals whose vag_CANMED is True are left
                    ' out. In every other mode all of them are listed.
                    If vag_CANMED(Wi + 1) = False Then
                        ' INCLUSÃO DE PROFISSIONAIS DE SAÚDE
                        cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(Wi + 1), vag_SIGMED(Wi + 1)))
                        Wtotreg += 1
                    End If
                Else
                    ' INCLUSÃO DE PROFISSIONAIS DE SAÚDE
                    cbo_MEDPAC.Items.Add(New MeuItemData(vag_NUMMED(Wi + 1), vag_SIGMED(Wi + 1)))
                End If
            Next
            ' DEFINE FILTRO PARA PROFISSIONAL DE SAÚDE
            FiltroMedRec = "MEDICO > -1 "

        End If

    End Sub

    ' ATUALIZA CONVÊNIOS
    Sub AtualizaConvenios()

        Dim WvcodCon As Short

        ' Not works bitwise on the index. Not -1 is 0, so nothing is read when the list has no
        ' selection and WvcodCon stays 0. Any other index gives a non-zero value (Not 0 = -1, Not
        ' 3 = -4), so every real selection is read.
        If Not cbo_CONREC.SelectedIndex Then
            WvcodCon = GetItemDataCbox(cbo_CONREC, cbo_CONREC.SelectedIndex)
        End If

        ' TabelaConvenios filters with FiltroMedTab, so AtivarFiltros has to run first.
        TabelaConvenios()

        cbo_CONREC.SelectedIndex = ProcuraConvenio(WvcodCon)

    End Sub

    ' ATUALIZA TABELA DE CONVÊNIOS
    Sub TabelaConvenios()

        On Error GoTo TrataErro

        Dim Wi As Short
        Dim totreg As Short
        Dim WvNOMCON As String
        Dim Wtotreg As Short

        ' MONTAGEM DA STRING DE SELEÇÃO
        SelectCon = "select all * from Convenios where " & FiltroMedTab & " order by SIGCON"

        ' DEFINE TABELA DE CONVÊNIOS
        tbc_Convenios = dbg_Sistema.OpenRecordset(SelectCon)
        If tbc_Convenios.RecordCount > 0 Then tbc_Convenios.MoveLast()

        ' CONTAGEM DE CONVÊNIOS COM FILTRO ATIVO
        totreg = tbc_Convenios.RecordCount

        ' LIMPAR COMBO DE SELEÇÃO DE CONVÊNIO
        cbo_CONREC.Items.Clear()

        ' An empty result leaves the combo empty. MoveFirst is called only when there are rows.
        If totreg > 0 Then

            ' INICIAR CONTAGEM DA TABELA DE CONVÊNIOS
            tbc_Convenios.MoveFirst()

            ' CONTAGEM DE CONVÊNIOS ATIVOS
            Wtotreg = 0

            For Wi = 0 To totreg - 1
                ' When adding, only plans with STATUS True are offered. Otherwise inactive plans
                ' are listed too, with the same text, so existing receipts that point to them
                ' still show.
                If operacao = "inclusão" Then
                    ' TESTAR SE É CONVÊNIO ATIVO
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            WvNOMCON = Trim(tbc_Convenios.Fields("SIGCON").Value)
                        Else
                            ' IIf evaluates both branches, so the DBNull test has to sit outside
                            ' it. Inside, Trim always gets a non-null PLACON. For example, SIGCON
                            ' "AB " with PLACON " X" shows "AB-X", and a blank PLACON shows "AB"
                            ' alone.
                            WvNOMCON = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")
                        End If
                        ' ACRESCENTAR CONVÊNIOS 'NOME DO CONVÊNIO' AO CBO
                        cbo_CONREC.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, WvNOMCON))
                        Wtotreg += 1
                    End If
                Else
                    If tbc_Convenios.Fields("STATUS").Value = True Then
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            WvNOMCON = Trim(tbc_Convenios.Fields("SIGCON").Value)
                        Else
                            WvNOMCON = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")
                        End If
                        ' ACRESCENTAR CONVÊNIOS 'NOME DO CONVÊNIO' AO CBO
                        cbo_CONREC.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, WvNOMCON))
                    Else
                        If IsDBNull(tbc_Convenios.Fields("PLACON").Value) Then
                            WvNOMCON = Trim(tbc_Convenios.Fields("SIGCON").Value)
                        Else
                            WvNOMCON = Trim(tbc_Convenios.Fields("SIGCON").Value) & IIf(Trim(tbc_Convenios.Fields("PLACON").Value) <> "", "-" & Trim(tbc_Convenios.Fields("PLACON").Value), "")
                        End If
                        ' ACRESCENTAR CONVÊNIOS 'NOME DO CONVÊNIO' AO CBO
                        cbo_CONREC.Items.Add(New MeuItemData(tbc_Convenios.Fields("NUMCON").Value, WvNOMCON))
                    End If
                End If
                ' MOVER PARA O PRÓXIMO CONVÊNIO
                tbc_Convenios.MoveNext()
            Next
        End If

        Exit Sub

TrataErro:

        ' After an error that is not retried, the combo keeps whatever entries were added before
        ' the failure.
        If mdg_TrataErro(Err.Number, Err.Description, "Convênios") Then Resume

    End Sub

    ' MONTA COMBO DE OPÇÕES "TIPO DE PROCEDIMENTO"
    Sub OpcoesTipoProcedimento()

        Dim Wi As Short

        ' DEFINIÇÃO DOS ITENS DO CBO DE TIPO DE PROCEDIMENTOS (PROCEDIMENTO #0)
        cbo_TIPPRO0.Items.Clear()

        ' Items go in at the same position they have in vag_TPPROC, except the last element, which
        ' the - 1 leaves out. The Select Case blocks read SelectedIndex as the type, so this order
        ' fixes what cases 0 to 4 mean.
        For Wi = 0 To UBound(vag_TPPROC) - 1
            cbo_TIPPRO0.Items.Insert(Wi, vag_TPPROC(Wi))
        Next

        ' DEFINIÇÃO DOS ITENS DO CBO DE TIPO DE PROCEDIMENTOS (PROCEDIMENTO #1)
        cbo_TIPPRO1.Items.Clear()

        For Wi = 0 To UBound(vag_TPPROC) - 1
            cbo_TIPPRO1.Items.Insert(Wi, vag_TPPROC(Wi))
        Next

        ' DEFINIÇÃO DOS ITENS DO CBO DE TIPO DE PROCEDIMENTOS (PROCEDIMENTO #2)
        cbo_TIPPRO2.Items.Clear()

        For Wi = 0 To UBound(vag_TPPROC) - 1
            cbo_TIPPRO2.Items.Insert(Wi, vag_TPPROC(Wi))
        Next

    End Sub

    ' MONTA COMBO DE OPÇÕES "TIPO DE TERCEIRO"
    Sub OpcoesTipoTerceiro()

        Dim Wi As Short
        Dim TercSN(2) As String

        TercSN(0) = "Não"
        TercSN(1) = "Sim (PF)"
        TercSN(2) = "Sim (PJ)"

        ' DEFINIÇÃO DOS ITENS DO CBO DE SELEÇÃO DE TERCEIRO
        cbo_SNTERC.Items.Clear()

        ' Unlike the procedure types, this loop includes the last element, giving three options at
        ' indexes 0 to 2.
        For Wi = 0 To UBound(TercSN)
            cbo_SNTERC.Items.Insert(Wi, TercSN(Wi))
        Next

    End Sub

    ' MONTA COMBO DE OPÇÕES "VIAS" (ITEMDATA)
    Sub OpcoesVias()

        ' DEFINIÇÃO DOS ITENS DO CBO DE SELEÇÃO DE VIAS
        Cbo_Vias.Items.Clear()

        ' DECLARAÇÃO DOS ITENS PARA SELEÇÃO
        Cbo_Vias.Items.Add(New MeuItemData(0, "Nenhuma"))
        ' The item data equals the number of copies, with 0 meaning none.
        Cbo_Vias.Items.Add(New MeuItemData(1, "1 via"))
        Cbo_Vias.Items.Add(New MeuItemData(2, "2 vias"))
    End Sub

    ' ATUALIZA OS PROCEDIMENTOS CONVENIADOS E PARTICULARES
    Sub AtualizaProcedimentos()

        Dim Wi As Integer
        Dim txtPROFI As Integer
        Dim txtPROEX As Integer
        Dim Wvalpro As Double

        ' Restored at the end of the method.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' --> TRATA DO TIPO "0" PROCEDIMENTO

        ' TRATA SE FOR "Nenhum" ou ""
        Select Case cbo_TIPPRO0.SelectedIndex

            ' TRATAMENTO DAS OPÇÕES: "Nenhum"
            Case 0 : cbo_NUMPRO0.Items.Clear() : txt_VALPRO0.Text = "0"

                ' TRATAMENTO DAS OPÇÕES: "Particular" e "Conveniado"
            Case 1 : cbo_NUMPRO0.Items.Clear() : txt_VALPRO0.Text = Format(VALCON, "###,###,##0.00")

                ' TRATAMENTO DAS OPÇÕES: "Exame(s)"
            Case 2
                ' The selected code is saved before the list is rebuilt, then matched again so the
                ' choice survives the refresh.
                txtPROEX = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                TabelaExames(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, txtPROEX)
                ' TRATAMENTO DAS OPÇÕES: "Tratamento(s) Clínico(s)"
            Case 3
                txtPROEX = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                TabelaTratClinicos(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, txtPROEX)
                ' TRATAMENTO DAS OPÇÕES: "Tratamento(s) Cirúrgico(s)"
            Case 4
                txtPROEX = GetItemDataCbox(cbo_NUMPRO0, cbo_NUMPRO0.SelectedIndex)
                TabelaTratCirurgicos(0)
                cbo_NUMPRO0.SelectedIndex = ProcuraProcedimento(0, txtPROEX)
        End Select

        ' --> TRATA DO TIPO "1" PROCEDIMENTO

        ' TRATA SE FOR "Nenhum" ou ""
        Select Case cbo_TIPPRO1.SelectedIndex

            ' TRATAMENTO DAS OPÇÕES: "Nenhum"
            Case 0 : cbo_NUMPRO1.Items.Clear() : txt_VALPRO1.Text = "0"

                ' TRATAMENTO DAS OPÇÕES: "Particular" e "Conveniado"
            Case 1 : cbo_NUMPRO1.Items.Clear() : txt_VALPRO1.Text = Format(VALCON, "###,###,##0.00")

                ' TRATAMENTO DAS OPÇÕES: "Exame(s)"
            Case 2
                txtPROEX = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                TabelaExames(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, txtPROEX)
                ' TRATAMENTO DAS OPÇÕES: "Tratamento(s) Clínico(s)"
            Case 3
                txtPROEX = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                TabelaTratClinicos(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, txtPROEX)
                ' TRATAMENTO DAS OPÇÕES: "Tratamento(s) Cirúrgico(s)"
            Case 4
                txtPROEX = GetItemDataCbox(cbo_NUMPRO1, cbo_NUMPRO1.SelectedIndex)
                TabelaTratCirurgicos(1)
                cbo_NUMPRO1.SelectedIndex = ProcuraProcedimento(1, txtPROEX)
        End Select

        ' --> TRATA DO TIPO "2" PROCEDIMENTO

        ' TRATA SE FOR "Nenhum" ou ""
        Select Case cbo_TIPPRO2.SelectedIndex

            ' TRATAMENTO DAS OPÇÕES: "Nenhum"
            Case 0 : cbo_NUMPRO2.Items.Clear() : txt_VALPRO2.Text = "0"

                ' TRATAMENTO DAS OPÇÕES: "Particular" e "Conveniado"
            Case 1 : cbo_NUMPRO2.Items.Clear() : txt_VALPRO2.Text = Format(VALCON, "###,###,##0.00")

                ' TRATAMENTO DAS OPÇÕES: "Exame(s)"
            Case 2
                txtPROEX = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                TabelaExames(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, txtPROEX)
                ' TRATAMENTO DAS OPÇÕES: "Tratamento(s) Clínico(s)"
            Case 3
                txtPROEX = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                TabelaTratClinicos(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, txtPROEX)
                ' TRATAMENTO DAS OPÇÕES: "Tratamento(s) Cirúrgico(s)"
            Case 4
                txtPROEX = GetItemDataCbox(cbo_NUMPRO2, cbo_NUMPRO2.SelectedIndex)
                TabelaTratCirurgicos(2)
                cbo_NUMPRO2.SelectedIndex = ProcuraProcedimento(2, txtPROEX)
        End Select

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ' ATUALIZA TABELA DE PROCEDIMENTOS EXAMES x TRATAMENTOS CLÍNICOS x TRATAMENTOS CIRÚRGICOS
    Sub TabelaProcedimentos(ByVal IND As Short, ByVal TIP As Short)

        ' IND picks procedure row 0, 1 or 2, and TIP is that row's type index. Values outside
        ' these ranges do nothing.
        Select Case IND
            Case 0
                ' TRATAR DE PROCEDIMENTO #0
                Select Case TIP

                    ' Type 0 clears the item list, forces the value to 0 and locks both fields.
                    Case 0 '  TIPO #0 = 'Nenhum' ou ''
                        cbo_NUMPRO0.Items.Clear()
                        cbo_NUMPRO0.Enabled = False
                        txt_VALPRO0.Text = "0"
                        txt_VALPRO0.Enabled = False
                    Case 1 '  TIPO #0 = 'Particular' ou 'Conveniado'
                        cbo_NUMPRO0.Items.Clear()
                        cbo_NUMPRO0.Enabled = False
                        ' The value box follows the type combo's Enabled state, so a form whose
                        ' type combo is disabled stays read-only here. The value text is not
                        ' changed.
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 2 ' TIPO #0 = 'Exame(s)'
                        TabelaExames(0)
                        cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                        ' Index 0 is the "<Nenhum>" entry that TabelaExames and TabelaTratClinicos
                        ' always add first, so the list starts with no procedure chosen.
                        cbo_NUMPRO0.SelectedIndex = 0
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 3
                        TabelaTratClinicos(0)
                        cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                        cbo_NUMPRO0.SelectedIndex = 0
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                    Case 4
                        TabelaTratCirurgicos(0)
                        cbo_NUMPRO0.Enabled = cbo_TIPPRO0.Enabled
                        cbo_NUMPRO0.SelectedIndex = 0
                        txt_VALPRO0.Enabled = cbo_TIPPRO0.Enabled
                End Select

            Case 1
                ' TRATAR DE PROCEDIMENTO #1
                Select Case TIP

                    Case 0 'TIPO #1 = 'Nenhum' ou ''
                        cbo_NUMPRO1.Items.Clear()
                        cbo_NUMPRO1.Enabled = False
                        txt_VALPRO1.Text = "0"
                        txt_VALPRO1.Enabled = False
                    Case 1 'TIPO #1 = 'Particular' ou 'Conveniado'
                        cbo_NUMPRO1.Items.Clear()
                        cbo_NUMPRO1.Enabled = False
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 2 ' TIPO #1 = 'Exame(s)'
                        TabelaExames(1)
                        cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                        cbo_NUMPRO1.SelectedIndex = 0
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 3
                        TabelaTratClinicos(1)
                        cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                        cbo_NUMPRO1.SelectedIndex = 0
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                    Case 4
                        TabelaTratCirurgicos(1)
                        cbo_NUMPRO1.Enabled = cbo_TIPPRO1.Enabled
                        cbo_NUMPRO1.SelectedIndex = 0
                        txt_VALPRO1.Enabled = cbo_TIPPRO1.Enabled
                End Select

            Case 2
                ' TRATAR DE PROCEDIMENTO #2
                Select Case TIP
                    Case 0 'TIPO #2 = 'Nenhum' ou ''
                        cbo_NUMPRO2.Items.Clear()
                        cbo_NUMPRO2.Enabled = False
                        txt_VALPRO2.Text = "0"
                        txt_VALPRO2.Enabled = False
                    Case 1 'TIPO #2 = 'Particular' ou 'Conveniado'
                        cbo_NUMPRO2.Items.Clear()
                        cbo_NUMPRO2.Enabled = False
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 2 ' TIPO #2 = 'Exame(s)'
                        TabelaExames(2)
                        cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                        cbo_NUMPRO2.SelectedIndex = 0
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 3
                        TabelaTratClinicos(2)
                        cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                        cbo_NUMPRO2.SelectedIndex = 0
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                    Case 4
                        TabelaTratCirurgicos(2)
                        cbo_NUMPRO2.Enabled = cbo_TIPPRO2.Enabled
                        cbo_NUMPRO2.SelectedIndex = 0
                        txt_VALPRO2.Enabled = cbo_TIPPRO2.Enabled
                End Select
        End Select

    End Sub

    ' ATUALIZA TABELA DE EXAMES
    Sub TabelaExames(ByVal IND As Short)

        On Error GoTo TrataErro

        Dim Wi As Short
        ' The count is held as a Short, so at most 32767 exams can be listed.
        Dim totreg As Short

        ' MONTAGEM DA STRING DE SELEÇÃO
        SelectExa = "select * from Exames where " & FiltroEsp & " order by NOMEXA"

        ' DEFINE TABELA DE EXAMES
        tbc_Exames = dbg_Sistema.OpenRecordset(SelectExa)
        If tbc_Exames.RecordCount > 0 Then tbc_Exames.MoveLast()

        ' CONTAGEM DE EXAMES COM FILTRO ATIVO
        totreg = tbc_Exames.RecordCount

        Select Case IND

            Case 0
                ' LIMPAR CBO DE SELEÇÃO DE NUMPRO0
                cbo_NUMPRO0.Items.Clear()
                ' The placeholder has code 0 and sits at index 0, so the exams start at index 1.
                ' That is why Wi counts from 1.
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))
                ' With no rows, the list holds only the placeholder, and MoveFirst is skipped
                ' because it would fail on an empty recordset.
                If totreg > 0 Then
                    ' INICIA CONTAGEM DA TABELA DE EXAMES
                    tbc_Exames.MoveFirst()
                    For Wi = 1 To totreg
                        ' INCLUI ITENS NO CONTROLE CBO_NUMPRO0
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                        ' MOVER PARA O PRÓXIMO PROCEDIMENTO #0
                        tbc_Exames.MoveNext()
                    Next

                End If

            Case 1
                ' LIMPAR COMBO DE SELEÇÃO DE NUMPRO1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))

                If totreg > 0 Then
                    ' INICIA CONTAGEM DA TABELA DE EXAMES
                    tbc_Exames.MoveFirst()
                    For Wi = 1 To totreg
                        ' INCLUI ITENS NO CONTROLE CBO_NUMPRO1
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                        ' MOVER PARA O PRÓXIMO PROCEDIMENTO #1
                        tbc_Exames.MoveNext()
                    Next
                End If

            Case 2
                ' LIMPAR COMBO DE SELEÇÃO DE NUMPRO2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))

                If totreg > 0 Then
                    ' INICIA CONTAGEM DA TABELA DE EXAMES
                    If totreg > 0 Then
                        tbc_Exames.MoveFirst()
                        For Wi = 1 To totreg
                            ' INCLUI ITENS NO CONTROLE CBO_NUMPRO2
                            cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_Exames.Fields("NUMEXA").Value, tbc_Exames.Fields("NOMEXA").Value))
                            ' MOVER PARA O PRÓXIMO PROCEDIMENTO #2
                            tbc_Exames.MoveNext()
                        Next
                    End If
                End If
        End Select

        Exit Sub

TrataErro:

        If mdg_TrataErro(Err.Number, Err.Description, "Exames") Then Resume

    End Sub

    ' ATUALIZA TABELA DE TRATAMENTOS CLÍNICOS
    Sub TabelaTratClinicos(ByVal IND As Short)

        On Error GoTo TrataErro

        Dim Wi As Short
        Dim totreg As Short

        ' MONTAGEM DA STRING DE SELEÇÃO
        SelectCli = "select * from TratClinicos where " & FiltroEsp & " order by NOMCLI"

        ' DEFINE TABELA DE TRATAMENTOS CLÍNICOS
        tbc_TratClinicos = dbg_Sistema.OpenRecordset(SelectCli)
        If tbc_TratClinicos.RecordCount > 0 Then tbc_TratClinicos.MoveLast()

        ' CONTAGEM DE TRATAMENTOS CLÍNICOS COM FILTRO ATIVO
        totreg = tbc_TratClinicos.RecordCount

        Select Case IND

            Case 0
                ' LIMPAR CBO DE SELEÇÃO DE NUMPRO0
                cbo_NUMPRO0.Items.Clear()
                ' A code-0 placeholder at index 0 keeps the same layout as the exam list, so
                ' SelectedIndex = 0 always means none.
                cbo_NUMPRO0.Items.Add(New MeuItemData(0, "<Nenhum>"))

                If totreg > 0 Then
                    ' INICIA CONTAGEM DA TABELA DE TRATAMENTOS CLÍNICOS
                    tbc_TratClinicos.MoveFirst()
                    For Wi = 1 To totreg
                        ' INCLUI ITENS NO CONTROLE CBO_NUMPRO0
                        cbo_NUMPRO0.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                        ' MOVER PARA O PRÓXIMO PROCEDIMENTO #0
                        tbc_TratClinicos.MoveNext()
                    Next
                End If

            Case 1
                ' LIMPAR COMBO DE SELEÇÃO DE NUMPRO1
                cbo_NUMPRO1.Items.Clear()
                cbo_NUMPRO1.Items.Add(New MeuItemData(0, "<Nenhum>"))

                If totreg > 0 Then
                    ' INICIA CONTAGEM DA TABELA DE TRATAMENTOS CLÍNICOS
                    tbc_TratClinicos.MoveFirst()
                    For Wi = 1 To totreg
                        ' INCLUI ITENS NO CONTROLE CBO_NUMPRO1
                        cbo_NUMPRO1.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                        ' MOVER PARA O PRÓXIMO PROCEDIMENTO #1
                        tbc_TratClinicos.MoveNext()
                    Next
                End If

            Case 2
                cbo_NUMPRO2.Items.Clear()
                cbo_NUMPRO2.Items.Add(New MeuItemData(0, "<Nenhum>"))

                If totreg > 0 Then
                    ' INICIA CONTAGEM DA TABELA DE TRATAMENTOS CLÍNICOS
                    tbc_TratClinicos.MoveFirst()
                    For Wi = 1 To totreg
                        ' INCLUI ITENS NO CONTROLE CBO_NUMPRO2
                        cbo_NUMPRO2.Items.Add(New MeuItemData(tbc_TratClinicos.Fields("NUMCLI").Value, tbc_TratClinicos.Fields("NOMCLI").Value))
                        ' MOVER PARA O PRÓXIMO PROCEDIMENTO #2
                        tbc_TratClinicos.MoveNext()
                    Next
                Else
                    ' Leaving the Select here has the same effect as falling through. Either way
                    ' only the placeholder remains.
                    Exit Select
                End If
        End Select

        Exit Sub

TrataErro:

        ' Resume retries the statement that failed for as long as the handler returns True.
        If mdg_TrataErro(Err.Number, Err.Description, "TratClínicos") Then Resume

    End Sub

End Class

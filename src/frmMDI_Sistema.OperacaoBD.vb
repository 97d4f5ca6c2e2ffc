Partial Friend Class frmMDI_Sistema
    Inherits Form

    ''' <summary>
    ''' Sends one toolbar command to the active MDI child. Operacao must be one of the literal keys
    ''' proximo, anterior, primeiro, ultimo, localizar, incluir, modificar, cancelar, salvar,
    ''' excluir or imprimir, and must match exactly. Each form's block lists only the keys that form
    ''' supports. No block has a Case Else, so a key a window does not list is dropped without any
    ''' message. Adding a key to a block also requires the matching Editar...Cadastro method on that
    ''' form.
    ''' </summary>
    Public Sub OperacaoBD(ByVal Operacao As String)
        ' ActiveMdiChild is Nothing when no child window is active, and this line then throws.
        ' Callers must raise a command only while an MDI child is active.
        Dim XChild As Form = ActiveMdiChild.FindForm()
        ' Forms are matched by their Name property, one case at a time in the order written, and
        ' the first match wins. If two forms shared a Name, every command would go to the earlier
        ' one. A child whose Name matches none of these cases receives nothing, and no error is
        ' raised.
        Select Case XChild.Name
            ' frm_Pacientes takes all eleven keys. Once this Case matches, the outer Select ends
            ' after the inner one, so a command routed here never reaches any block below, even
            ' one that would also accept the key. For example, OperacaoBD("imprimir") with
            ' frm_Pacientes active calls EditarImprimirCadastro on frm_Pacientes and nothing else.
            Case "frm_Pacientes"
                ' This block acts on frm_Pacientes, not on XChild. The command reaches the window
                ' on screen only while frm_Pacientes refers to that same active child, and the
                ' same holds for every block below.
                With frm_Pacientes
                    ' Operacao is evaluated once and compared with each literal in the order
                    ' written until one is equal, and only that branch runs. Every key appears at
                    ' most once in a block, so the order of the Case lines does not change which
                    ' method is called. A key with a trailing space, or any other spelling,
                    ' matches no Case and the method returns without calling anything.
                    Select Case Operacao
                        Case "proximo"
                            ' Every branch calls one Editar method with no arguments and does
                            ' nothing with its outcome. Whatever the call works on, such as the
                            ' current record, has to come from the form's own state, because this
                            ' dispatcher passes none.
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        ' imprimir reaches an editing window only in the frm_Pacientes,
                        ' frm_AgendaTelefonica, frm_Convenios and frm_Indicacoes blocks and in the
                        ' agenda windows. The record windows further down that lack it ignore a
                        ' print command.
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            ' frm_Prontuarios1, frm_Prontuarios2 and frm_ImagensDiversas take every command except
            ' imprimir, so a print command while one of them is active does nothing.
            Case "frm_Prontuarios1"
                ' With evaluates frm_Prontuarios1 once on entry, and only one branch of the inner
                ' Select runs, so each command makes at most one call on this form.
                With frm_Prontuarios1
                    ' The ten keys here match frm_Prontuarios2 and frm_ImagensDiversas line for
                    ' line. A change to the commands these windows support has to be made in each
                    ' of the three blocks, because nothing ties them together.
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        ' excluir goes straight to the form's own method. This dispatcher asks for
                        ' no confirmation and checks no state before the call.
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Prontuarios2"
                ' Although its keys match frm_Prontuarios1 exactly, this window has its own Case
                ' and its own With target. A child named frm_Prontuarios2 is sent only to
                ' frm_Prontuarios2, never to the other record window.
                With frm_Prontuarios2
                    ' Example: OperacaoBD("imprimir") with this window active passes the ten Case
                    ' tests without a match and leaves the inner Select with no call, so the
                    ' request is lost without a message.
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_ImagensDiversas"
                ' frm_ImagensDiversas is the last of the three windows sharing the ten-key list
                ' without imprimir. Its calls go to frm_ImagensDiversas, whatever other image
                ' windows are open at the time.
                With frm_ImagensDiversas
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            ' frm_AgendaConsultas takes no primeiro, ultimo, cancelar or salvar. Only proximo and
            ' anterior step through it.
            Case "frm_AgendaConsultas"
                ' frm_AgendaConsultas takes seven keys: proximo, anterior, localizar, incluir,
                ' modificar, excluir and imprimir. The two it lacks, cancelar and salvar, are
                ' exactly the two that frm_CadConsultas accepts. While this agenda is active,
                ' pressing either of them does nothing here.
                With frm_AgendaConsultas
                    ' Example: OperacaoBD("ultimo") with frm_AgendaConsultas active matches the
                    ' outer Case. It then fails all seven inner tests, reaches End Select and
                    ' returns without any call.
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            ' frm_CadConsultas answers only cancelar and salvar. Navigation, search, add, edit,
            ' delete and print are all ignored while it is active. frm_CadCompromissos,
            ' frm_CadRecados, frm_CadEspera and frm_CadAgSecretaria follow the same rule.
            Case "frm_CadConsultas"
                ' frm_CadConsultas offers no incluir or modificar key. Whatever brings it into an
                ' editing state cannot be a command routed through this method, which can only
                ' cancel or save it.
                With frm_CadConsultas
                    ' cancelar is listed before salvar, but the two keys are distinct, so their
                    ' order has no effect. Exactly one of the two methods runs for a matching key,
                    ' and neither runs for any other key.
                    Select Case Operacao
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                    End Select
                End With

            ' frm_AgendaCompromissos has no localizar, unlike frm_AgendaConsultas,
            ' frm_AgendaRecados and frm_AgendaSecretaria, so a search command is ignored here.
            Case "frm_AgendaCompromissos"
                ' frm_AgendaCompromissos takes six keys: proximo, anterior, incluir, modificar,
                ' excluir and imprimir. It is the only agenda window that steps with proximo and
                ' anterior but has no localizar.
                With frm_AgendaCompromissos
                    ' Example: OperacaoBD("localizar") here falls through every branch and makes
                    ' no call. The same key on frm_AgendaRecados or frm_AgendaSecretaria calls
                    ' EditarLocalizarCadastro.
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            Case "frm_CadCompromissos"
                ' frm_CadCompromissos, like the other Cad windows, answers only the two keys that
                ' close an edit. Navigation keys raised while it is active are not forwarded to
                ' any agenda window behind it.
                With frm_CadCompromissos
                    Select Case Operacao
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                    End Select
                End With

            Case "frm_AgendaRecados"
                ' frm_AgendaRecados has the same seven keys as frm_AgendaConsultas and
                ' frm_AgendaSecretaria. Each list is written out separately, so editing one of
                ' them leaves the other two as they were.
                With frm_AgendaRecados
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            Case "frm_CadRecados"
                ' The frm_CadRecados block is a two-key block. salvar and cancelar go to
                ' frm_CadRecados even when an agenda window is also open, because only the Name of
                ' the active child decides the target.
                With frm_CadRecados
                    Select Case Operacao
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                    End Select
                End With

            ' frm_AgendaEspera takes no navigation commands at all. Only localizar, incluir,
            ' modificar, excluir and imprimir reach it.
            Case "frm_AgendaEspera"
                ' frm_AgendaEspera takes five keys. It is the only agenda window that proximo and
                ' anterior do not reach.
                With frm_AgendaEspera
                    ' Example: OperacaoBD("proximo") with frm_AgendaEspera active tests localizar,
                    ' incluir, modificar, excluir and imprimir, finds no match and returns with no
                    ' call.
                    Select Case Operacao
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            Case "frm_CadEspera"
                ' frm_CadEspera takes cancelar and salvar. Every other key is ignored while it is
                ' the active child.
                With frm_CadEspera
                    Select Case Operacao
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                    End Select
                End With

            Case "frm_AgendaSecretaria"
                ' frm_AgendaSecretaria is the third window with the seven-key agenda list. Any key
                ' it accepts calls the matching Editar method on frm_AgendaSecretaria.
                With frm_AgendaSecretaria
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            Case "frm_CadAgSecretaria"
                ' frm_CadAgSecretaria is the last of the four Cad windows, all of which take only
                ' cancelar and salvar. A key added to one of them reaches only that form.
                With frm_CadAgSecretaria
                    Select Case Operacao
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                    End Select
                End With

            ' frm_AgendaTelefonica, frm_Convenios and frm_Indicacoes take all eleven commands, the
            ' same set as frm_Pacientes.
            Case "frm_AgendaTelefonica"
                ' frm_AgendaTelefonica takes the full eleven-key list, even though its Name begins
                ' like the agenda windows above, whose lists are shorter.
                With frm_AgendaTelefonica
                    ' Example: OperacaoBD("primeiro") here calls EditarPrimeiroCadastro, while the
                    ' same key with frm_AgendaConsultas active makes no call at all.
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            Case "frm_Convenios"
                ' frm_Convenios has the full list of eleven keys, so this block needs all eleven
                ' Editar methods to exist on frm_Convenios.
                With frm_Convenios
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            Case "frm_Indicacoes"
                ' frm_Indicacoes is the last window with all eleven keys. No block below takes
                ' imprimir together with incluir.
                With frm_Indicacoes
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                        Case "imprimir"
                            .EditarImprimirCadastro()
                    End Select
                End With

            ' frm_Especialidades and every window after it up to frm_Medicos take every command
            ' except imprimir.
            Case "frm_Especialidades"
                ' frm_Especialidades begins a run of fourteen blocks, ending at frm_Medicos, that
                ' repeat the same ten keys line for line. frm_Prontuarios1, frm_Prontuarios2 and
                ' frm_ImagensDiversas use that list too, so seventeen blocks would need the same
                ' edit to change it.
                With frm_Especialidades
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Diagnosticos"
                ' frm_Diagnosticos is dispatched the same way as frm_Especialidades. It receives
                ' every key except imprimir, and a print command raised here ends with no call.
                With frm_Diagnosticos
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_TratClinicos"
                ' frm_TratClinicos has the ten-key list. Because the match is on the exact Name,
                ' this window and frm_TratCirurgicos never receive each other's commands, despite
                ' the shared prefix.
                With frm_TratClinicos
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_TratCirurgicos"
                ' frm_TratCirurgicos is matched only by its full Name and gets the same ten keys
                ' as frm_TratClinicos.
                With frm_TratCirurgicos
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Exames"
                ' frm_Exames takes the ten editing and navigation keys. The print window
                ' frm_ImpSolExame below is a separate Case with only imprimir and cancelar.
                With frm_Exames
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Remedios"
                ' frm_Remedios receives all ten keys except imprimir. Each key calls one Editar
                ' method on frm_Remedios and the method then returns.
                With frm_Remedios
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Orientacoes"
                ' frm_Orientacoes has no imprimir, while frm_ImpOrientacao takes imprimir but no
                ' editing keys. Which of the two acts depends only on which one is the active
                ' child.
                With frm_Orientacoes
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Dietas"
                ' frm_Dietas takes the ten editing keys. A print command reaches
                ' EditarImprimirCadastro only when frm_ImpDieta is the active child instead.
                With frm_Dietas
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Laudos"
                ' frm_Laudos ignores imprimir, and frm_ImpLaudo below ignores every key but
                ' imprimir and cancelar.
                With frm_Laudos
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Anamneses"
                ' frm_Anamneses has the ten-key list. cancelar and salvar both reach it, so an
                ' edit begun through incluir or modificar can also be closed through this
                ' dispatcher.
                With frm_Anamneses
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Anotacoes"
                ' frm_Anotacoes is dispatched like the other ten-key windows, with one call per
                ' matching key and nothing for imprimir or an unknown key.
                With frm_Anotacoes
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Recibos"
                ' frm_Recibos takes no imprimir. Printing is handled by the frm_ImpListagemRecibos
                ' block, which answers only imprimir and cancelar.
                With frm_Recibos
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Usuarios"
                ' frm_Usuarios receives the same ten keys as the record windows around it. This
                ' method makes no check on who raises the command before calling the form.
                With frm_Usuarios
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            Case "frm_Medicos"
                ' frm_Medicos closes the fourteen-block run. Any window added after it with a
                ' different key set needs its own explanatory comment, as the blocks below have.
                With frm_Medicos
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "localizar"
                            .EditarLocalizarCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            ' frm_Licenca takes neither localizar nor imprimir. All other commands reach it.
            Case "frm_Licenca"
                ' frm_Licenca takes nine keys. It is the only window whose list keeps navigation
                ' and editing but drops localizar.
                With frm_Licenca
                    ' Example: OperacaoBD("localizar") with frm_Licenca active passes all nine
                    ' tests without a match and makes no call. OperacaoBD("salvar") calls
                    ' EditarSalvarCadastro.
                    Select Case Operacao
                        Case "proximo"
                            .EditarProximoCadastro()
                        Case "ultimo"
                            .EditarUltimoCadastro()
                        Case "anterior"
                            .EditarAnteriorCadastro()
                        Case "primeiro"
                            .EditarPrimeiroCadastro()
                        Case "incluir"
                            .EditarIncluirCadastro()
                        Case "modificar"
                            .EditarModificarCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                        Case "salvar"
                            .EditarSalvarCadastro()
                        Case "excluir"
                            .EditarExcluirCadastro()
                    End Select
                End With

            ' This window and every one below it answer only imprimir and cancelar. Navigation,
            ' search, add, edit, save and delete do nothing while one of them is active.
            Case "frm_ImpAgenda"
                ' frm_ImpAgenda lists imprimir before cancelar, the reverse of the Cad windows.
                ' The keys are distinct, so the order changes nothing.
                With frm_ImpAgenda
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpProntuario"
                ' frm_ImpProntuario takes imprimir and cancelar only. A save or delete key raised
                ' while it is active does not fall back to frm_Prontuarios1 or frm_Prontuarios2.
                With frm_ImpProntuario
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpSolExame"
                ' frm_ImpSolExame is a two-key block. Each matching key makes one call on
                ' frm_ImpSolExame and nothing else runs.
                With frm_ImpSolExame
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpReceita"
                ' frm_ImpReceita is matched by its exact Name. The two keys it accepts call
                ' EditarImprimirCadastro or EditarCancelarCadastro on frm_ImpReceita.
                With frm_ImpReceita
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpDieta"
                ' frm_ImpDieta follows the same two-key pattern as the other print windows, with
                ' no navigation keys.
                With frm_ImpDieta
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpOrientacao"
                ' frm_ImpOrientacao takes imprimir and cancelar. Any other key reaches End Select
                ' with no call.
                With frm_ImpOrientacao
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpLaudo"
                ' frm_ImpLaudo is the only block that sends imprimir for the laudo windows, since
                ' frm_Laudos does not accept it.
                With frm_ImpLaudo
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With
            ' frm_AtComparecimento does not start with frm_Imp, but it has the same imprimir and
            ' cancelar pair, so its Name is not a guide to its key set.
            Case "frm_AtComparecimento"
                With frm_AtComparecimento
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_AtDispensa"
                ' frm_AtDispensa is the same kind of two-key block as frm_AtComparecimento. Every
                ' other key is dropped without a message.
                With frm_AtDispensa
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpListagemMovimento"
                ' frm_ImpListagemMovimento forwards imprimir and cancelar only.
                With frm_ImpListagemMovimento
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpListagemRecibos"
                ' frm_ImpListagemRecibos gets imprimir and cancelar. Incluir and other editing
                ' keys are not passed on to frm_Recibos from here.
                With frm_ImpListagemRecibos
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpListagens"
                ' frm_ImpListagens is matched by its full Name only. A child named
                ' frm_ImpListagemMovimento or frm_ImpListagemRecibos stops at its own Case above
                ' and never reaches this one.
                With frm_ImpListagens
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

            Case "frm_ImpEtiquetas"
                ' frm_ImpEtiquetas is the last Case. A child whose Name matched none of the cases
                ' above passes this test too, and the method returns without calling anything.
                With frm_ImpEtiquetas
                    Select Case Operacao
                        Case "imprimir"
                            .EditarImprimirCadastro()
                        Case "cancelar"
                            .EditarCancelarCadastro()
                    End Select
                End With

        End Select

    End Sub

End Class

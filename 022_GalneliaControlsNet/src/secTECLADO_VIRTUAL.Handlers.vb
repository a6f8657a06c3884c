' Connects the press events of the virtual keyboard's key buttons to three shared routines, so key
' behaviour lives in a few methods rather than one per button. Character keys raise ApertouBotao
' and go to TeclaNormal, the accent keys raise ApertouAcento and go to TeclaAcento, and the
' backspace keys raise ApertouBackspace and go to TeclaBackspace. AdicionarHandlers must run
' before any key is pressed, because a button with no subscriber raises its event to nobody. The
' TiposTeclado enum names four keyboard kinds: numeric, text, symbols and e-mail.
Imports System.Windows.Forms

Partial Public Class secTECLADO_VIRTUAL
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Call this once. AddHandler does not check for an existing subscription, so a second call
    ''' would attach every handler again, and one press would then run its routine twice. Many
    ''' buttons share TeclaNormal, so that routine can tell keys apart only from the sender or event
    ''' data it receives, not from which handler ran.
    ''' </summary>
    Private Sub AdicionarHandlers()
        ' The ABC letter keys, plus the CEDILHA and ESPACO keys, all raise ApertouBotao and share
        ' TeclaNormal.
        AddHandler cmdTEC_ABC_A.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_B.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_C.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_D.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_E.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_F.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_G.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_H.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_I.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_J.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_K.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_L.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_M.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_N.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_O.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_P.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_Q.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_R.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_S.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_T.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_U.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_V.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_W.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_X.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_Y.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_Z.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_CEDILHA.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_ABC_ESPACO.ApertouBotao, AddressOf TeclaNormal


        ' The numeric group keys, including HIFEN, BARRA, PONTO and VIR, use the same TeclaNormal
        ' path as the letters. There is no separate numeric routine.
        AddHandler cmdTEC_NUM_1.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_2.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_3.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_4.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_5.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_6.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_7.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_8.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_9.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_0.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_HIFEN.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_BARRA.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_PONTO.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_NUM_VIR.ApertouBotao, AddressOf TeclaNormal

        ' The ten SIMB keys are wired the same way as the letters and numbers.
        AddHandler cmdTEC_SIMB_1.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_2.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_3.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_4.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_5.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_6.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_7.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_8.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_9.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_SIMB_10.ApertouBotao, AddressOf TeclaNormal

        ' These numbered buttons have no key in their names but join the same TeclaNormal path.
        ' Any new key button needs a line like these, or its presses reach no handler.
        AddHandler SecTECLADO_VIRTUAL_BOTAO3.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO9.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO12.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO15.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO5.ApertouBotao, AddressOf TeclaNormal
        ' This button is also subscribed to ApertouBackspace below. It reaches TeclaNormal or
        ' TeclaBackspace depending on which of its two events it raises.
        AddHandler SecTECLADO_VIRTUAL_BOTAO19.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO21.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO23.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO24.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO25.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO27.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO28.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO29.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO30.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO31.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO32.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO33.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO34.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO35.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO36.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO37.ApertouBotao, AddressOf TeclaNormal
        AddHandler SecTECLADO_VIRTUAL_BOTAO38.ApertouBotao, AddressOf TeclaNormal

        ' The three accent keys raise a separate event, ApertouAcento, so they stay out of
        ' TeclaNormal and are handled by TeclaAcento.
        AddHandler cmdTEC_ABC_AGUDO.ApertouAcento, AddressOf TeclaAcento
        AddHandler cmdTEC_ABC_CIRC.ApertouAcento, AddressOf TeclaAcento
        AddHandler cmdTEC_ABC_TIL.ApertouAcento, AddressOf TeclaAcento

        ' One backspace button from each of three groups shares TeclaBackspace. The e-mail group's
        ' backspace is wired with the e-mail keys further down.
        AddHandler SecTECLADO_VIRTUAL_BOTAO19.ApertouBackspace, AddressOf TeclaBackspace
        AddHandler cmdTEC_NUM_BS.ApertouBackspace, AddressOf TeclaBackspace
        AddHandler cmdTEC_ABC_BS.ApertouBackspace, AddressOf TeclaBackspace

        'DEP-3444
        AddHandler cmdTEC_EMAIL_A.ApertouBotao, AddressOf TeclaNormal
        ' The e-mail key set uses its own button instances for A to Z. They need subscriptions of
        ' their own, even though the ABC letters above are already wired to the same TeclaNormal.
        AddHandler cmdTEC_EMAIL_B.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_C.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_D.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_E.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_F.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_G.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_H.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_I.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_J.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_K.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_L.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_M.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_N.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_O.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_P.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_Q.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_R.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_S.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_T.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_U.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_V.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_W.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_X.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_Y.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_Z.ApertouBotao, AddressOf TeclaNormal

        ' The e-mail punctuation keys and the e-mail space key take the same TeclaNormal path as
        ' letters. No special handling for these characters happens here.
        AddHandler cmdTEC_EMAIL_ARROBA.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_UNDERLINE.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_PONTO.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_TRACO.ApertouBotao, AddressOf TeclaNormal
        AddHandler cmdTEC_EMAIL_ESPACO.ApertouBotao, AddressOf TeclaNormal

        ' This is the fourth ApertouBackspace subscriber. All four go to the one TeclaBackspace
        ' routine.
        AddHandler cmdTEC_EMAIL_BACKSPACE.ApertouBackspace, AddressOf TeclaBackspace
    End Sub

    ''' <summary>
    ''' The explicit values fix each member's integer, so reordering or inserting members does not
    ''' change what a stored or compared number means. Numerico is 0, which makes it the value of a
    ''' TiposTeclado variable that has not been assigned.
    ''' </summary>
    Public Enum TiposTeclado
        Numerico = 0
        Texto = 1
        Simbolos = 2
        Email = 3
    End Enum
End Class

' Prepares the child form: it declares its controls, exposes a set of module values read-only, and
' in Init builds the layout and connects the form to its entity. Init first stores the menu,
' application and parameters. It then chooses the company, picks a vertical or horizontal layout
' from a saved setting or the device, and enlarges grid fonts on smartphones. Next it loads the
' entity library, attaches the entity's event handler and initializes the entity. It returns False
' as soon as any step fails.
Imports SytaVan.CLN__STD

Partial Public Class FRMRMRICM
  Inherits FRM__CHIL

  ''' <summary>
  ''' Declared WithEvents so handlers in the class can bind to these controls through Handles
  ''' clauses; they are assigned by whichever layout routine Init runs.
  ''' </summary>
  Public WithEvents cmdSuTot As SytaVan.NTSButton
  Public WithEvents cbFase As SytaVan.NTSComboBox
  Public WithEvents cmdFaseok As SytaVan.NTSButton
  Public WithEvents ckBestfit As SytaVan.NTSCheckBox
  Public WithEvents cmdStampaUdC As SytaVan.NTSButton
  Public WithEvents cmdDettArtico As SytaVan.NTSButton
  Public WithEvents ckTuttiOp As SytaVan.NTSCheckBox
  Public WithEvents lbTuttiOp As SytaVan.NTSLabel
  Public WithEvents cmdXUdC As SytaVan.NTSButton
  Public WithEvents cmdSblocca As SytaVan.NTSButton
  Public WithEvents lbBarcode As SytaVan.NTSLabel
  Public WithEvents lbUbiart As SytaVan.NTSLabel
  Public WithEvents lbEsiart As SytaVan.NTSLabel
  Public WithEvents pnFiltro As SytaVan.NTSPanel
  Public WithEvents cmdIndFiltro As SytaVan.NTSButton
  Public WithEvents cbFiltro As SytaVan.NTSComboBox
  Public WithEvents lbFiltro As SytaVan.NTSLabel
  Public WithEvents cmdGiub As SytaVan.NTSButton
  Public WithEvents cmdSiub As SytaVan.NTSButton
  Public WithEvents ckUbic As SytaVan.NTSCheckBox
  Public WithEvents pnUbic As SytaVan.NTSPanel
  Public WithEvents cmdIndUbic As SytaVan.NTSButton
  Public WithEvents lbUbic As SytaVan.NTSLabel
  Public WithEvents edUbic As SytaVan.NTSTextBoxStr
  Public WithEvents pnUdCGen As SytaVan.NTSPanel
  Public WithEvents cmdUdCGen As SytaVan.NTSButton
  Public WithEvents lbUdCGen As SytaVan.NTSLabel
  Public WithEvents edUdCGen As SytaVan.NTSTextBoxStr
  Public WithEvents pnQta As SytaVan.NTSPanel
  Public WithEvents edQta As SytaVan.NTSTextBoxNum
  Public WithEvents cmdQta As SytaVan.NTSButton
  Public WithEvents lbQta As SytaVan.NTSLabel
  Public WithEvents mp_tctaglia As SytaVan.NTSGridColumn
  Public WithEvents xx_tctaglia As SytaVan.NTSGridColumn
  Public WithEvents cbForn As SytaVan.NTSComboBox
  Public WithEvents xx_descr As SytaVan.NTSGridColumn
  Public WithEvents cmdSxricm As SytaVan.NTSButton
  Public WithEvents cmdGiuricm As SytaVan.NTSButton
  Public WithEvents cmdSuricm As SytaVan.NTSButton
  Public WithEvents cmdDxricm As SytaVan.NTSButton
  Public WithEvents cmdIndmov As SytaVan.NTSButton
  Public WithEvents pnMov As SytaVan.NTSPanel

#Region "Constants, Types and Variables"

  ''' <summary>
  ''' Each of these properties returns its _P field unchanged, so other code can read the value
  ''' through the form but cannot assign it.
  ''' </summary>
  Public ReadOnly Property Moduli() As Integer
    Get
      Return Moduli_P
    End Get
  End Property
  Public ReadOnly Property ModuliExt() As Integer
    Get
      Return ModuliExt_P
    End Get
  End Property
  Public ReadOnly Property ModuliSup() As Integer
    Get
      Return ModuliSup_P
    End Get
  End Property
  Public ReadOnly Property ModuliSupExt() As Integer
    Get
      Return ModuliSupExt_P
    End Get
  End Property
  Public ReadOnly Property ModuliPtn() As Integer
    Get
      Return ModuliPtn_P
    End Get
  End Property
  Public ReadOnly Property ModuliPtnExt() As Integer
    Get
      Return ModuliPtnExt_P
    End Get
  End Property
#End Region

#Region "Form Initialization & Termination"

  '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '
  '                                       Form Initialization & Termination code must be inserted in the BASE_R functions,
  '                                                        not in these special functions!!!
  '
  '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

    ' oApp is read from Menu, so Menu must not be Nothing; these references are kept for the rest
    ' of the form's life.
    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param

    ' apre il database corretto
    If Ditta <> "" Then
      ' A non-empty Ditta argument overrides the application's current company; an empty string
      ' falls back to oApp.Ditta.
      DittaCorrente = Ditta
    Else
      DittaCorrente = oApp.Ditta
    End If
    GctlTipoDoc = ""
    ' The multiplier changes only in this case; otherwise it keeps whatever value it already had.
    If IsBis AndAlso oApp.SO_IS_SMARTPHONE Then dMoltiplicatoreInterfaccia = 2.5D
    ' The default " " matches neither "V" nor "O", so a missing setting falls through to the
    ' device-based choice below.
    strVersoSchermo = oMenu.GetSettingBus("OPZIONI", ".", ".", "LogisticaVersoSchermo", " ", ".", " ")
    Select Case strVersoSchermo
      Case "V" : InitializeComponent()
      Case "O" : InitializeComponentOrizzontale()
      ' Any other value is resolved by device, and the chosen letter is written back so later code
      ' only ever sees "V" or "O".
      Case Else
        If oApp.SO_IS_SMARTPHONE Then
          InitializeComponentOrizzontale()
          strVersoSchermo = "O"
        Else
          InitializeComponent()
          strVersoSchermo = "V"
        End If
    End Select
    ' Runs after the layout routine, so the sizes scaled here are those the chosen layout set.
    If IsBis AndAlso oApp.SO_IS_SMARTPHONE Then
      bTouchModeManual = True
      AdeguaFontSmartphone(Me)
      With grvRicm.Appearance
        ' A Font cannot be changed in place, so a new one is built with the same family and style;
        ' e.g. a 9 pt row font times 2.5 becomes 22.5 pt.
        .Row.Font = New System.Drawing.Font(.Row.Font.FontFamily, .Row.Font.Size * CSng(dMoltiplicatoreInterfaccia), .Row.Font.Style)
        .HeaderPanel.Font = New System.Drawing.Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * CSng(dMoltiplicatoreInterfaccia), .HeaderPanel.Font.Style)
      End With
      With grvInfo.Appearance
        .Row.Font = New System.Drawing.Font(.Row.Font.FontFamily, .Row.Font.Size * CSng(dMoltiplicatoreInterfaccia), .Row.Font.Style)
        .HeaderPanel.Font = New System.Drawing.Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * CSng(dMoltiplicatoreInterfaccia), .HeaderPanel.Font.Style)
      End With
      With grvApri.Appearance
        .Row.Font = New System.Drawing.Font(.Row.Font.FontFamily, .Row.Font.Size * CSng(dMoltiplicatoreInterfaccia), .Row.Font.Style)
        .HeaderPanel.Font = New System.Drawing.Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * CSng(dMoltiplicatoreInterfaccia), .HeaderPanel.Font.Style)
      End With
      With grvRisc.Appearance
        .Row.Font = New System.Drawing.Font(.Row.Font.FontFamily, .Row.Font.Size * CSng(dMoltiplicatoreInterfaccia), .Row.Font.Style)
        .HeaderPanel.Font = New System.Drawing.Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * CSng(dMoltiplicatoreInterfaccia), .HeaderPanel.Font.Style)
      End With
      With grvDocu.Appearance
        .Row.Font = New System.Drawing.Font(.Row.Font.FontFamily, .Row.Font.Size * CSng(dMoltiplicatoreInterfaccia), .Row.Font.Style)
        .HeaderPanel.Font = New System.Drawing.Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * CSng(dMoltiplicatoreInterfaccia), .HeaderPanel.Font.Style)
      End With
    End If

    ' Information Retrieval: ottiene le istanze delle librerie server di cui ha bisogno
    Dim strIstanzaRemota$ = ""
    Dim oIstanzaRemota As Object = Nothing
    ' Loads the entity named by these two library names; on failure the text returned in
    ' strIstanzaRemota is shown between bars in the error message.
    If Not NTSIstanziaDll(oApp.ServerDir,
                          oApp.NetDir,
                          "BNRMRICM",
                          "BERMRICM",
                          oIstanzaRemota,
                          strIstanzaRemota,
                          False,
                          "",
                          "") Then
      oApp.MsgBoxErr(oApp.Tr(Me, 128589409211093750, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strIstanzaRemota & "|"))
      ' Returning False tells the caller the form could not be initialized.
      Return False
    Else
      ' The loaded object must be a CLERMRICM; any other type makes this cast throw.
      oCleRicm = CType(oIstanzaRemota, CLERMRICM)
      ' Decides whether remoting is used and gives the server and port that are passed on to the
      ' entity's Init below.
      bRemoting = Menu.Remoting("BNRMRICM", strRemoteServer, strRemotePort)

      ' The handler is attached before the entity's Init, so events the entity raises during Init
      ' already reach GestisciEventiEntity.
      AddHandler oCleRicm.RemoteEvent, AddressOf GestisciEventiEntity

      If oCleRicm.Init(oApp, NTSScript, oMenu.oCleComm, "TESTPAC", bRemoting, strRemoteServer, strRemotePort) = False Then Return False
    End If

    ' Reached only when loading the library and initializing the entity both succeeded.
    Return True

  End Function

#End Region

End Class

' Prepares the form's controls and reacts to events raised by its entity. InitControls runs in a
' fixed order: it loads the button icons, builds a small table of document-type codes shared by
' two combo columns, reads a setting that shows or hides the row indicator on five grids, and then
' sets up each editor and grid column with a caption, format and range. After that it makes the
' grids read-only except grvRicm, names the row back-color column and finally runs the
' "InitControls" script hook. GestisciEventiEntity lets the base class handle each event first,
' then acts on "SUONOERR" itself.
Imports SytaVan.CLN__STD
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils


Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

#Region "Dichiarazioni"


#End Region

    ''' <summary>
    ''' Overridable so a derived form can replace or extend the setup; GestError handles any failure
    ''' outside the icon block, and the steps after the failing line do not run.
    ''' </summary>
    Public Overridable Sub InitControls()

        ' One table feeds both the tm_tipork and tp_mxtipork combos, so any row added here appears
        ' in both lists.
        Dim dttmp As New DataTable

        Try
            ' Icon loading has its own Try with an empty Catch, so a missing or unreadable image
            ' does not stop the controls from being set up. Any buttons after the failing line in
            ' this block are simply left without an image.
            Try
                ' Each path joins oApp.ChildImageDir, a backslash and the file name, so the
                ' directory value must not end with a separator.
                cmdEsci.Image = Image.FromFile(oApp.ChildImageDir & "\exit.gif")
                cmdUDC.Image = Image.FromFile(oApp.ChildImageDir & "\barcode.gif")
                cmdApri.Image = Image.FromFile(oApp.ChildImageDir & "\open.gif")
                cmdNuovo.Image = Image.FromFile(oApp.ChildImageDir & "\new.gif")
                cmdConfApri.Image = Image.FromFile(oApp.ChildImageDir & "\next.gif")
                cmdConfermaUdC.Image = Image.FromFile(oApp.ChildImageDir & "\next.gif")
                cmdOpzioni.Image = Image.FromFile(oApp.ChildImageDir & "\next.gif")

                ' These four buttons share one icon; each gets its own Image object because
                ' FromFile is called once per button.
                cmdLotto.Image = Image.FromFile(oApp.ChildImageDir & "\restore.gif")
                cmdMatri.Image = Image.FromFile(oApp.ChildImageDir & "\restore.gif")
                cmdScad.Image = Image.FromFile(oApp.ChildImageDir & "\restore.gif")
                cmdFase.Image = Image.FromFile(oApp.ChildImageDir & "\restore.gif")

                ' Nine buttons share prev.gif, and each call loads its own copy of the file.
                cmdAnnulla.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdAnnullaApri.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdAnnullaUdC.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdAnnullaInfo.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdAnnRisc.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdIndopz.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdIndinfo.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdIndstr.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")
                cmdIndmov.Image = Image.FromFile(oApp.ChildImageDir & "\prev.gif")

                ' The arrow icons go to five up, five down, three right and three left buttons.
                cmdSuricm.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_up.gif")
                cmdSuApri.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_up.gif")
                cmdSu.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_up.gif")
                cmdSuTot.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_up.gif")
                cmdSuInfo.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_up.gif")
                cmdGiuricm.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_down.gif")
                cmdGiuApri.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_down.gif")
                cmdGiu.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_down.gif")
                cmdGiuTot.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_down.gif")
                cmdGiuInfo.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_down.gif")
                cmdDxricm.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_right.gif")
                cmdDxApri.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_right.gif")
                cmdDxInfo.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_right.gif")
                cmdSxricm.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_left.gif")
                cmdSxApri.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_left.gif")
                cmdSxInfo.Image = Image.FromFile(oApp.ChildImageDir & "\arrow_left.gif")
            Catch ex As Exception

            End Try
            ' "cod" and "val" are the column names passed to NTSSetParamCMB on both combos, so
            ' renaming them here means changing those calls too.
            dttmp.Columns.Add("cod", GetType(String))
            dttmp.Columns.Add("val", GetType(String))
            dttmp.Rows.Add("L", "Fat. Imm.")
            dttmp.Rows.Add("M", "DDT")
            dttmp.Rows.Add("N", "Note acc.")
            dttmp.Rows.Add("Z", "Bolle mov.")
            dttmp.Rows.Add("O", "Ord. Forn.")

            ' AcceptChanges leaves the five rows marked unchanged before the table is handed to
            ' the combos.
            dttmp.AcceptChanges()

            ' CBool runs on the setting string: "0" (the default) gives False, "1" gives True, and
            ' text that is neither a number nor True/False throws. The outer Catch then handles
            ' it, and none of the later setup runs.
            Dim MostraBarraSinistraGriglie As Boolean = CBool(oMenu.GetSettingBus("BSRMMENU", "OPZIONI", ".", "MostraBarraSinistraGriglie", "0", " ", "0"))

            ' All five grids use the same flag, so the indicator bar is either shown on every grid
            ' or hidden on every grid.
            grvDocu.OptionsView.ShowIndicator = MostraBarraSinistraGriglie
            grvRicm.OptionsView.ShowIndicator = MostraBarraSinistraGriglie
            grvApri.OptionsView.ShowIndicator = MostraBarraSinistraGriglie
            grvRisc.OptionsView.ShowIndicator = MostraBarraSinistraGriglie
            grvInfo.OptionsView.ShowIndicator = MostraBarraSinistraGriglie

            grvDocu.NTSSetParam(oMenu, oApp.Tr(Me, 128799382160891078, "Documenti"))
            cbForn.NTSSetParam(oApp.Tr(Me, 128799382164485196, "Selezione fornitori"))
            edForn.NTSSetParam(oMenu, oApp.Tr(Me, 128799382164797728, "Ricerca fornitori"), 30)
            ' Document numbers accept up to 9 digits in the range 0 to 999999999, while years
            ' (tm_anno) take 4 digits, 0 to 9999. The same limits recur for tp_mxnumdoc and
            ' tp_mxanno further down.
            tm_numdoc.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128799444339550000, "Num."), "0", 9, 0, 999999999)
            ' Series length comes from SerieMaxLen, which tp_mxserie uses as well, so both series
            ' columns accept the same maximum.
            tm_serie.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128799444339706250, "Serie"), SerieMaxLen, True)
            tm_datdoc.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128799444339862500, "Data"), True)
            tm_tipork.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128799688405016250, "Tipo"), dttmp, "val", "cod")
            tm_anno.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128799688405172500, "Anno"), "0", 4, 0, 9999)

            grvRicm.NTSSetParam(oMenu, oApp.Tr(Me, 128799688392047500, "Ricevimento merce"))

            edBarcode.NTSSetParam(oMenu, oApp.Tr(Me, 128799688407672500, "Barcode"), 0)
            mp_idpall.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128799697788517405, "UDC"), 0, True)
            mp_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128799697788673770, "Articolo"), 0, True)
            mp_unmis.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128799697788830135, "UM"), 0, True)
            ' Quantity columns take their display format from oApp.FormatQta with a length of 15,
            ' which keeps colli and quantities formatted the same way across the grids.
            mp_colli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128799697788986500, "Colli"), oApp.FormatQta, 15)
            mp_ump.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128800221735062872, "UMP"), 0, True)
            mp_quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128800221735219120, "Quant."), oApp.FormatQta, 15)
            mp_colliriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128800221735375368, "Colli Risc."), oApp.FormatQta, 15)
            mp_quantriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128800221735531616, "Quant. Risc."), oApp.FormatQta, 15)
            ' Check columns store "S" when checked and "N" when unchecked instead of a Boolean.
            mp_flcompl.NTSSetParamCHK(oMenu, oApp.Tr(Me, 128800223551454272, "Risc."), "S", "N")
            mp_fase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128802283103099646, "Fase"), "0", 4, 0, 9999)
            mp_commeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128802283103255898, "Commessa"), "0", 9, 0, 999999999)
            mp_codalflot.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128810870694187732, "Lotto"), 50, True)
            mp_matric.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128810870694343989, "Matricola"), 0, True)
            mp_note.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128810846137760176, "Note"), 0, True)
            xx_status.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128807195236143750, "Colore"), 0, True)
            mp_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128860027965811866, "Ubicaz."), 0, True)
            xx_ubic.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128860027965968116, "Picking"), 0, True)
            xx_ubicst.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128860027966124366, "Stock"), 0, True)
            ' mp_tctaglia is limited to 5 characters, while xx_tctaglia further down passes 0.
            mp_tctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129857068837292117, "Taglia"), 5)
            xx_descr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 130057068837292117, "Descrizione Articolo"), 0)
            xx_fase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128820176977635482, "Fase"), "0", 4, 0, 9999)
            xx_commeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128820176977791734, "Comm"), "0", 9, 0, 999999999)
            mp_datscadlot.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128820176987791862, "Lotto"), True)
            grvApri.NTSSetParam(oMenu, oApp.Tr(Me, 128801337403293922, "Apri"))
            tp_mxnumdoc.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128801337403450173, "Risc."), "0", 9, 0, 999999999)
            tp_mxserie.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128801337403606424, "Risc."), SerieMaxLen, True)
            tp_datdoc.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128801337403762675, "Risc."), True)
            tp_mxanno.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128801337403918926, "Risc."), "0", 4, 0, 9999)
            an_descr1.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128801337404075177, "Risc."), 0, True)
            ' This combo reuses dttmp from tm_tipork, so the two document-type columns show
            ' identical choices.
            tp_mxtipork.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128801342417701014, "Tipo"), dttmp, "val", "cod")
            grvInfo.NTSSetParam(oMenu, oApp.Tr(Me, 128802268756156768, "Informazioni"))
            xx_quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128802268756625530, "Quantità"), oApp.FormatQta, 15)
            xx_maga.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128802268756781784, "Magazzino"), "0", 4, 0, 9999)
            xx_barcode.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128802271293081521, "Barcode"), 0, True)
            xx_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128802276025977810, "Ubicazione"), 0, True)

            edBarcodeUdc.NTSSetParam(oMenu, oApp.Tr(Me, 128802022620225993, "Barcode unità di carico"), 0)
            edScad.NTSSetParam(oMenu, oApp.Tr(Me, 128807195250831250, "Data scadenza"), False)
            edMatri.NTSSetParam(oMenu, oApp.Tr(Me, 128807195251300000, "Matricola"), 30)
            edLotto.NTSSetParam(oMenu, oApp.Tr(Me, 128807195251612500, "Lotto"), 50)

            cbFase.NTSSetParam(oApp.Tr(Me, 128820176994979454, "Fase"))
            ' The load-unit editor allows 18 characters; the extra True argument is passed only
            ' here and on the STR columns.
            edUdCGen.NTSSetParam(oMenu, oApp.Tr(Me, 129641127366980633, "Unità di carico"), 18, True)
            ckBestfit.NTSSetParam(oMenu, oApp.Tr(Me, 128820176999042006, "Dimensione automatica col."), "S", "N")
            grvRisc.NTSSetParam(oMenu, oApp.Tr(Me, 128807463868464641, "Riscontro"))
            xx_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128807463868620893, "Articolo"), 0, True)
            xx_qta.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128807463868777145, "Qta"), oApp.FormatQta, 15)
            xx_qtarisc.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128807463868933397, "Qta riscontrata"), oApp.FormatQta, 15)
            xx_tctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129857856837687530, "Taglia"), 0)
            tb_opnomest.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128860027961124366, "Oper."), 0, True)
            ckTuttiOp.NTSSetParam(oMenu, oApp.Tr(Me, 128860027976905616, "Mostra tutti"), "S", "N")
            edUbic.NTSSetParam(oMenu, oApp.Tr(Me, 128903259796046461, "Ubicazione"), 18)
            cbFiltro.NTSSetParam(oApp.Tr(Me, 128903259796358963, "Filtro"))
            ckUbic.NTSSetParam(oMenu, oApp.Tr(Me, 128903259804171513, "Richiedi ubicazione"), "S", "N")
            ' edQta allows 13 digits, from 0 up to 9999999999999, and uses a Decimal literal so
            ' the upper bound fits.
            edQta.NTSSetParam(oMenu, oApp.Tr(Me, 129687571836524974, "Quantità"), oApp.FormatQta, 13, 0, 9999999999999D)

            ' The Apri, Docu, Info and Risc grids have delete, insert and update all disabled.
            ' grvRicm has only delete and insert disabled; its update setting is not changed here.
            grvApri.NTSAllowDelete = False
            grvApri.NTSAllowInsert = False
            grvApri.NTSAllowUpdate = False
            grvDocu.NTSAllowDelete = False
            grvDocu.NTSAllowInsert = False
            grvDocu.NTSAllowUpdate = False
            grvInfo.NTSAllowDelete = False
            grvInfo.NTSAllowInsert = False
            grvInfo.NTSAllowUpdate = False
            grvRicm.NTSAllowDelete = False
            grvRicm.NTSAllowInsert = False
            grvRisc.NTSAllowDelete = False
            grvRisc.NTSAllowInsert = False
            grvRisc.NTSAllowUpdate = False

            ' The grvRicm rows take their back color from the "backcolor_row" field, so the data
            ' bound to that grid must provide it.
            grvRicm.AddColumnBackColor("backcolor_row")

            ' The script hook runs after every control is configured, so a script can override any
            ' setting made above.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            ' The final True argument is passed on every GestError call in this file.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Handles events raised by the entity; e is ByRef, so the base call and this method work on
    ''' the same argument object.
    ''' </summary>
    Public Overrides Sub GestisciEventiEntity(sender As Object, ByRef e As NTSEventArgs)

        Try
            ' The base handler always runs first, even for events this form then ignores.
            MyBase.GestisciEventiEntity(sender, e)

            ' Only events that pass IsMyThrowRemoteEvent reach the Select below. Every other event
            ' gets base handling only.
            If Not IsMyThrowRemoteEvent() Then Exit Sub

            Select Case e.TipoEvento


                ' "SUONOERR" is the only event type handled here; any other type does nothing
                ' after the base call.
                Case "SUONOERR"

                    SuonoErrore()

            End Select

        Catch ex As Exception
            ' Errors from the base handler or the sound are reported through GestError instead of
            ' being passed up to the caller.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

End Class

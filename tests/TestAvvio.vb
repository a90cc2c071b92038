''' <summary>The start: Init and Load on a fresh database show the start panel; Esci closes.</summary>
<TestFixture>
Public Class TestAvvio
  Inherits Banco

  <Test>
  Public Sub AvvioMostraIlPannelloInizialeEdEsciChiude()
    Assert.IsTrue(frm.pnInizio.Visible)
    ' Only the start panel shows; the supplier, receipt, open and load-unit panels are all hidden.
    Assert.IsFalse(frm.pnForn.Visible Or frm.pnRicm.Visible Or frm.pnApri.Visible Or frm.pnUdc.Visible)
    Assert.AreEqual("Ricevimento merci", frm.lbTitolo.Text)
    Assert.AreEqual(FormBorderStyle.FixedSingle, frm.FormBorderStyle)
    ' Starting on a fresh database shows no message at all.
    CollectionAssert.IsEmpty(oApp.Messaggi)
    Premi(frm.cmdEsci)
    ' Either outcome is accepted, since after Esci the form may be disposed or only hidden.
    Assert.IsTrue(frm.IsDisposed Or Not frm.Visible)
  End Sub

  <Test>
  Public Sub LeScelteDelleOpzioniSopravvivonoAlRiavvio()
    frm.ckUbic.Checked = True
    frm.ckBestfit.Checked = False
    Premi(frm.cmdEsci)
    ' A second start on the same settings file must find both checkboxes as they were left.
    Avvia()
    Assert.IsTrue(frm.ckUbic.Checked)
    Assert.IsFalse(frm.ckBestfit.Checked)
  End Sub
End Class

''' <summary>LogisticaVersoSchermo "O" and the BIGCHAR input mode: landscape layout, larger fonts.</summary>
<TestFixture>
Public Class TestAvvioOrizzontale
  Inherits Banco

  Protected Overrides Function Impostazioni() As String
    ' Sets landscape screen orientation and the large-character input mode, appended after the
    ' fixed settings.
    Return "OPZIONI\.\.\LogisticaVersoSchermo=O" & vbLf & "InputMode=BIGCHAR"
  End Function

  <Test>
  Public Sub MenuADestraECaratteriGrandi()
    NuovaRicezione()
    Assert.AreEqual(DockStyle.Right, frm.pnMenu.Dock)
    ' In landscape the menu docks on the right, with the receiving grid wholly to its left and the
    ' menu taller than wide.
    Assert.LessOrEqual(frm.grRicm.Right, frm.pnMenu.Left)
    Assert.Greater(frm.pnMenu.Height, frm.pnMenu.Width)
    Assert.Greater(frm.grvRicm.Appearance.Row.Font.Size, Control.DefaultFont.Size)
    Assert.Greater(frm.edBarcode.Font.Size, Control.DefaultFont.Size)
  End Sub

  <Test>
  Public Sub FiltroRigheSiApreSopraLaRicezione()
    NuovaRicezione()
    Premi(frm.cmdStrum)
    Premi(frm.cmdVistrattato)
    ' The filter panel must be the topmost child where its combo sits, over the receiving panel.
    Assert.AreSame(frm.pnFiltro, frm.GetChildAtPoint(frm.cbFiltro.Location))
    frm.cbFiltro.SelectedValue = "S"
    ' With nothing counted yet, filter S leaves the grid empty.
    Assert.AreEqual(0, frm.grvRicm.RowCount)
    Premi(frm.cmdIndFiltro)
    Assert.IsTrue(frm.pnStrum.Visible And Not frm.pnFiltro.Visible)
  End Sub

  <Test>
  Public Sub GiacenzaESituazSottoLaGriglia()
    NuovaRicezione()
    Dim dgv As DataGridView = frm.grRicm.Dgv
    ' A location cell is made current. The stock and situation buttons must then be visible, below
    ' the grid and inside the panel.
    dgv.CurrentCell = dgv(dgv.Columns("mp_ubicaz").Index, 0)
    For Each cmd As Button In {frm.cmdGiub, frm.cmdSiub}
      Assert.IsTrue(cmd.Visible)
      Assert.GreaterOrEqual(cmd.Top, frm.grRicm.Bottom)
      Assert.LessOrEqual(cmd.Bottom, frm.pnRicm.ClientSize.Height)
    Next
  End Sub
End Class

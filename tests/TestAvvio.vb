''' <summary>The start: Init and Load on a fresh database show the start panel; Esci closes.</summary>
<TestFixture>
Public Class TestAvvio
  Inherits Banco

  <Test>
  Public Sub AvvioMostraIlPannelloInizialeEdEsciChiude()
    Assert.IsTrue(frm.pnInizio.Visible)
    Assert.IsFalse(frm.pnForn.Visible Or frm.pnRicm.Visible Or frm.pnApri.Visible Or frm.pnUdc.Visible)
    Assert.AreEqual("Ricevimento merci", frm.lbTitolo.Text)
    Assert.AreEqual(FormBorderStyle.FixedSingle, frm.FormBorderStyle)
    CollectionAssert.IsEmpty(oApp.Messaggi)
    Premi(frm.cmdEsci)
    Assert.IsTrue(frm.IsDisposed Or Not frm.Visible)
  End Sub
End Class

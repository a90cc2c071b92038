''' <summary>
''' The start: the menu host's part for this one screen. It reads the settings (the file given as
''' the first argument, else SytaVan.ini beside the program), creates the menu and app objects,
''' the call parameters and the form, and runs the form when its Init succeeds.
''' </summary>
Module Avvio
  Public Sub Main(ByVal args() As String)
    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
    Dim oMenu As New CLE__MENU(If(args.Length > 0, args(0), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SytaVan.ini")))
    Dim frm As New FRMRMRICM
    If Not frm.Init(oMenu, New CLE__CLDP) Then Return
    Application.Run(frm)
  End Sub
End Module

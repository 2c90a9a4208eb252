Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The code cuts dates up as text in the form "yyyy.MM.dd. H:mm:ss", so every thread,
        ''' BackgroundWorkers included, gets that format.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            DatumFormatum()
        End Sub

        Friend Shared Sub DatumFormatum()
            Dim kultura As New Globalization.CultureInfo("hu-HU")
            kultura.DateTimeFormat.ShortDatePattern = "yyyy.MM.dd."
            kultura.DateTimeFormat.LongTimePattern = "H:mm:ss"
            Threading.Thread.CurrentThread.CurrentCulture = kultura
            Globalization.CultureInfo.DefaultThreadCurrentCulture = kultura
        End Sub

    End Class

End Namespace

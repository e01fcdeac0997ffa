Imports System.Configuration

Namespace Global.ZalvoVanLibrary
    ''' <summary>The modules this installation may transfer, from the program's settings file (appSettings).</summary>
    Public Class Config
        ''' <summary>
        ''' Reads each module switch from appSettings through Oku once, when the class is first
        ''' used, and then keeps it fixed, so an edited settings file only takes effect after a
        ''' restart.
        ''' </summary>
        Public Shared ReadOnly Property CariFis As Boolean = Oku("CariFis")
        Public Shared ReadOnly Property Fatura As Boolean = Oku("Fatura")
        Public Shared ReadOnly Property MuhasebeFis As Boolean = Oku("MuhasebeFis")
        Public Shared ReadOnly Property CekSenetFisi As Boolean = Oku("CekSenetFisi")
        Public Shared ReadOnly Property KasaFis As Boolean = Oku("KasaFis")
        Public Shared ReadOnly Property BankaFis As Boolean = Oku("BankaFis")
        Public Shared ReadOnly Property StokKart As Boolean = Oku("StokKart")
        Public Shared ReadOnly Property CariKart As Boolean = Oku("CariKart")
        Public Shared ReadOnly Property Muhasebe As Boolean = Oku("Muhasebe")
        Public Shared ReadOnly Property KasaKart As Boolean = Oku("KasaKart")
        Public Shared ReadOnly Property BankaKart As Boolean = Oku("BankaKart")
        Public Shared ReadOnly Property Hizmet As Boolean = Oku("Hizmet")

        ''' <summary>
        ''' A missing key counts as "False". CBool accepts "True" or "False" in any letter case, and
        ''' numeric text such as "1" (True) or "0" (False). Any other text throws, and because this
        ''' runs during type initialization, the first use of Config then fails with a
        ''' TypeInitializationException.
        ''' </summary>
        Private Shared Function Oku(Anahtar As String) As Boolean
            Return CBool(If(ConfigurationManager.AppSettings(Anahtar), "False"))
        End Function
    End Class
End Namespace

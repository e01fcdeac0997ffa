' Stand-in for the maker's shared enum library (ObredexCommon), which can't be had here:
' only the module ids that this program uses, as XtraForm1's DtModul numbers them.
Namespace Global.ObredexCommon.Obredex
    Public Class Enums
        Public Enum Moduller
            Stok = 1
            Cari = 2
            Fatura = 3
            Muhasebe = 4
            CekSenet = 5
            Kasa = 38
            Banka = 39
            Hizmet = 41
            CariFis = Cari
            FaturaFis = Fatura
            MuhasebeFis = Muhasebe
            CekSenedFis = CekSenet
            KasaFis = Kasa
            BankaFis = Banka
        End Enum
    End Class
End Namespace

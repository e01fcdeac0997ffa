Imports System.Data.OleDb
Imports ZalvoVanCommon.ZalvoVan

Namespace Global.ZalvoVanLibrary
    ''' <summary>
    ''' The settings of the Access file: sistem (connection and companies) into Common, AYARLAR
    ''' (what Parametreler saved) into the module settings below.
    ''' </summary>
    Public Class Param
        Public Shared Restart As Boolean
        ''' <summary>
        ''' Read sets this from the otomatikcalis column. Like every setting here, it keeps its
        ''' previous value when AYARLAR has no row.
        ''' </summary>
        Public Shared OtomatikAcilis As Boolean

        ''' <summary>
        ''' Read sets each module's State from its ...kartaktarim column and its ...Degistir member
        ''' from ...kartdegistir. It sets no ...Sil member, so Read leaves those as they are.
        ''' </summary>
        Public Shared Stok As New StokAyar
        Public Shared Hizmet As New HizmetAyar
        Public Shared Cari As New CariAyar
        Public Shared Muhasebe As New MuhasebeAyar
        Public Shared Kasa As New KasaAyar
        Public Shared Banka As New BankaAyar
        ''' <summary>Parametreler saves no column for the Çek/Senet card switch: its members stay False.</summary>
        Public Shared CekSenet As New CekSenetAyar

        ''' <summary>
        ''' Voucher settings, each filled by FisAyar.Oku from a group of three AYARLAR columns: the
        ''' on/off flag, a field name and that field's value.
        ''' </summary>
        Public Shared Fatura As New FisAyar
        Public Shared MuhasebeFis As New FisAyar
        Public Shared KasaFis As New FisAyar
        Public Shared BankaFis As New FisAyar
        Public Shared CekSenetFis As New FisAyar
        Public Shared CariFis As New FisAyar

        ''' <summary>Kayıt Bilgisi / Seviye No of the vouchers (Fiş) and the cards (Kart): Sistem keeps the source's value.</summary>
        Public Shared KayitSistem, SeviyeSistem, KartKayitSistem, KartSeviyeSistem As Boolean
        ''' <summary>
        ''' Both are trimmed, and a DBNull column gives an empty string.
        ''' </summary>
        Public Shared KayitKulKod, KartKayitKulKod As String
        ''' <summary>
        ''' Both are parsed with Val, so a null column gives 0 and "12a" gives 12. A fractional text
        ''' is rounded when stored, so "2.5" gives 2.
        ''' </summary>
        Public Shared SeviyeNo, KartSeviyeNo As Integer

        ''' <summary>
        ''' Fills Common and the shared settings from the first row of sistem and then the first row
        ''' of AYARLAR, on one connection that it opens itself and closes at the end. UserControl1's
        ''' SQL Server queries depend on the connection parts set here. An error reaches the caller
        ''' after the connection is closed.
        ''' </summary>
        Public Shared Sub Read()
            ' Closing first lets Open succeed even if the connection was left open elsewhere,
            ' since Open on an already open OleDbConnection throws.
            If Common.ObredexBaglan.State = ConnectionState.Open Then Common.ObredexBaglan.Close()
            Common.ObredexBaglan.Open()
            Try
                ' Top 1 is taken without an order, so only one row is used, and which one is not
                ' fixed when the table holds several.
                Dim Rdr As OleDbDataReader = New OleDbCommand("select top 1 * from sistem", Common.ObredexBaglan).ExecuteReader
                If Rdr.Read Then
                    ' A DBNull column becomes an empty string through ToString before trimming.
                    Common.KaynakSirket = Rdr("kaynak").ToString.Trim
                    Common.HedefSirket = Rdr("hedef").ToString.Trim
                    Common.ObredexName = Rdr("cabavt").ToString.Trim
                    Common.ConnectionString.DataSource = Rdr("servername").ToString.Trim
                    Common.ConnectionString.UserID = Rdr("sqlusername").ToString.Trim
                    Common.ConnectionString.Password = Rdr("sqlpassword").ToString.Trim
                    Common.ConnectionString.InitialCatalog = Rdr("master").ToString.Trim
                End If
                ' The reader is closed before the next command runs on the same connection, which
                ' serves one open reader at a time.
                Rdr.Close()

                Rdr = New OleDbCommand("select top 1 * from AYARLAR", Common.ObredexBaglan).ExecuteReader
                If Rdr.Read Then
                    OtomatikAcilis = Evet(Rdr("otomatikcalis"))
                    Stok.State = Evet(Rdr("stkkartaktarim")) : Stok.StokDegistir = Evet(Rdr("stkkartdegistir"))
                    Hizmet.State = Evet(Rdr("hizkartaktarim")) : Hizmet.HizmetDegistir = Evet(Rdr("hizkartdegistir"))
                    Cari.State = Evet(Rdr("carkartaktarim")) : Cari.CariDegistir = Evet(Rdr("carkartdegistir"))
                    Muhasebe.State = Evet(Rdr("muhkartaktarim")) : Muhasebe.MuhasebeDegistir = Evet(Rdr("muhkartdegistir"))
                    Kasa.State = Evet(Rdr("kaskartaktarim")) : Kasa.KasaDegistir = Evet(Rdr("kaskartdegistir"))
                    Banka.State = Evet(Rdr("bankartaktarim")) : Banka.BankaDegistir = Evet(Rdr("bankartdegistir"))
                    ' For example, Fatura takes its flag from ftaktarim, its field name from
                    ' ftsaha and that field's value from ftdeger.
                    Fatura.Oku(Rdr, "ftaktarim", "ftsaha", "ftdeger")
                    MuhasebeFis.Oku(Rdr, "muhaktarim", "muhsaha", "muhdeger")
                    KasaFis.Oku(Rdr, "kasaktarim", "kassaha", "kasdeger")
                    BankaFis.Oku(Rdr, "banaktarim", "bansaha", "bandeger")
                    CekSenetFis.Oku(Rdr, "csnaktarim", "csnsaha", "csndeger")
                    CariFis.Oku(Rdr, "carfisaktarim", "carfissaha", "carfisdeger")
                    KayitSistem = Evet(Rdr("kaybilsistem"))
                    KayitKulKod = Rdr("kaybilkulkod").ToString.Trim
                    SeviyeSistem = Evet(Rdr("sevnosistem"))
                    SeviyeNo = Val(Rdr("sevno").ToString)
                    KartKayitSistem = Evet(Rdr("kartkaybilsistem"))
                    KartKayitKulKod = Rdr("kartkaybilkulkod").ToString.Trim
                    KartSeviyeSistem = Evet(Rdr("kartsevnosistem"))
                    KartSeviyeNo = Val(Rdr("kartsevno").ToString)
                End If
                Rdr.Close()
            Finally
                Common.ObredexBaglan.Close()
            End Try
        End Sub

        ''' <summary>
        ''' DBNull gives False, and AndAlso keeps CBool from ever seeing it, since CBool(DBNull)
        ''' throws. Otherwise CBool decides: an Access Yes gives True, 0 gives False, any other
        ''' number gives True, and a value CBool can't convert throws InvalidCastException.
        ''' </summary>
        Friend Shared Function Evet(Deger As Object) As Boolean
            Return Not IsDBNull(Deger) AndAlso CBool(Deger)
        End Function
    End Class

    Public Class FisAyar
        Public State As Boolean
        Public Saha As String = ""
        Public SahaDeger As String = ""

        ''' <summary>
        ''' Unlike the strings in Read, these two are not trimmed. A DBNull column gives an empty
        ''' string, and a column name the row lacks throws IndexOutOfRangeException.
        ''' </summary>
        Friend Sub Oku(Rdr As OleDbDataReader, Durum As String, SahaAdi As String, Deger As String)
            State = Param.Evet(Rdr(Durum))
            Saha = Rdr(SahaAdi).ToString
            SahaDeger = Rdr(Deger).ToString
        End Sub
    End Class

    Public Class StokAyar
        Public State, StokDegistir, StokSil As Boolean
    End Class
    Public Class HizmetAyar
        Public State, HizmetDegistir, HizmetSil As Boolean
    End Class
    Public Class CariAyar
        Public State, CariDegistir, CariSil As Boolean
    End Class
    Public Class MuhasebeAyar
        Public State, MuhasebeDegistir, MuhasebeSil As Boolean
    End Class
    Public Class KasaAyar
        Public State, KasaDegistir, KasaSil As Boolean
    End Class
    Public Class BankaAyar
        Public State, BankaDegistir, BankaSil As Boolean
    End Class
    Public Class CekSenetAyar
        Public State, CekSenetDegistir, CekSenetSil As Boolean
    End Class
End Namespace

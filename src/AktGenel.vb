Imports System.Data.SqlClient
Imports System.Threading
Imports ZalvoVanCommon.ZalvoVan
Imports ObredexCommon.Obredex.Enums

Namespace Global.ZalvoVanLibrary
    ''' <summary>
    ''' The transfer (Bekleyen &amp; Günlük Aktarımlar): carries the source company's cards and the
    ''' vouchers that match the Parametreler criteria to the target company and records each one in
    ''' the product's TRANSFERFIS / TRANSFERHAR / TRANSFERKART tables. Transfer runs one pass (Aktar)
    ''' on a background thread; passes run one at a time, so a second click waits for the first and
    ''' then finds nothing left to copy.
    ''' </summary>
    Public Class AktGenel

        ''' <summary>One voucher module: its ERP table (also the column prefix) and its TRANSFERFIS key columns (Anahtar & "1" / "2").</summary>
        Public Class FisModul
            Public Modul As Integer
            Public Adi As String
            Public Tablo As String
            Public Anahtar As String
            Public Ayar As FisAyar
        End Class

        ''' <summary>One card module: its ERP table, column prefix and code column.</summary>
        Public Class KartModul
            Public Modul As Integer
            Public Adi As String
            Public Tablo As String
            Public Onek As String
            Public KodKolon As String
            Public State As Boolean
            Public Degistir As Boolean
        End Class

        Private Shared ReadOnly Kilit As New Object
        Private Shared ReadOnly HataKilit As New Object
        Private Shared Hatalar As New List(Of String)

        ''' <summary>When the last pass ended (Date.MinValue before the first one).</summary>
        Public Shared SonAktarim As Date = Date.MinValue

        ''' <summary>The error messages of the last finished pass (empty when it went well).</summary>
        Public Shared Function SonHatalar() As List(Of String)
            SyncLock HataKilit
                Return New List(Of String)(Hatalar)
            End SyncLock
        End Function

        ''' <summary>Read at call time, so the Param values saved last are the ones used.</summary>
        Public Shared Function FisModulleri() As List(Of FisModul)
            Return New List(Of FisModul) From {
                New FisModul With {.Modul = Moduller.CariFis, .Adi = "Cari", .Tablo = "CARHAR", .Anahtar = "carrefno", .Ayar = Param.CariFis},
                New FisModul With {.Modul = Moduller.FaturaFis, .Adi = "Fatura", .Tablo = "FATFIS", .Anahtar = "refno", .Ayar = Param.Fatura},
                New FisModul With {.Modul = Moduller.MuhasebeFis, .Adi = "Muhasebe", .Tablo = "MUHHAR", .Anahtar = "muhrefno", .Ayar = Param.MuhasebeFis},
                New FisModul With {.Modul = Moduller.CekSenedFis, .Adi = "Çek/Senet", .Tablo = "CSNHAR", .Anahtar = "csnrefno", .Ayar = Param.CekSenetFis},
                New FisModul With {.Modul = Moduller.KasaFis, .Adi = "Kasa", .Tablo = "KASHAR", .Anahtar = "kasrefno", .Ayar = Param.KasaFis},
                New FisModul With {.Modul = Moduller.BankaFis, .Adi = "Banka", .Tablo = "BANHAR", .Anahtar = "banrefno", .Ayar = Param.BankaFis}}
        End Function

        Public Shared Function KartModulleri() As List(Of KartModul)
            Return New List(Of KartModul) From {
                New KartModul With {.Modul = Moduller.Stok, .Adi = "Stok", .Tablo = "STKKART", .Onek = "STK", .KodKolon = "STKKOD", .State = Param.Stok.State, .Degistir = Param.Stok.StokDegistir},
                New KartModul With {.Modul = Moduller.Cari, .Adi = "Cari", .Tablo = "CARKART", .Onek = "CAR", .KodKolon = "CARKOD", .State = Param.Cari.State, .Degistir = Param.Cari.CariDegistir},
                New KartModul With {.Modul = Moduller.Muhasebe, .Adi = "Muhasebe", .Tablo = "MUHHESAP", .Onek = "MUH", .KodKolon = "MUHKOD", .State = Param.Muhasebe.State, .Degistir = Param.Muhasebe.MuhasebeDegistir},
                New KartModul With {.Modul = Moduller.Hizmet, .Adi = "Hizmet", .Tablo = "HIZKART", .Onek = "HIZ", .KodKolon = "HIZKOD", .State = Param.Hizmet.State, .Degistir = Param.Hizmet.HizmetDegistir},
                New KartModul With {.Modul = Moduller.Kasa, .Adi = "Kasa", .Tablo = "KASKART", .Onek = "KAS", .KodKolon = "KASKOD", .State = Param.Kasa.State, .Degistir = Param.Kasa.KasaDegistir},
                New KartModul With {.Modul = Moduller.Banka, .Adi = "Banka", .Tablo = "BANKART", .Onek = "BAN", .KodKolon = "BANKOD", .State = Param.Banka.State, .Degistir = Param.Banka.BankaDegistir}}
        End Function

        ''' <summary>The module's name as XtraForm1 put it in Common.DtModul, else the given one.</summary>
        Public Shared Function ModulAdi(Modul As Integer, Optional Varsayilan As String = "") As String
            Try
                If Common.DtModul.Columns.Contains("id") Then
                    For Each Satir As DataRow In Common.DtModul.Rows
                        If Not IsDBNull(Satir("id")) AndAlso CInt(Satir("id")) = Modul Then Return Satir("name").ToString
                    Next
                End If
            Catch ex As Exception

            End Try
            Return If(Varsayilan = "", Modul.ToString, Varsayilan)
        End Function

        ''' <summary>The column that Parametreler's "Sahası Seçimi" names: "Özel Kod 2" is T+OZELKOD2, "Açıklama 1" is T+ACIKLAMA1.</summary>
        Public Shared Function KriterKolon(Tablo As String, Saha As String) As String
            Select Case If(Saha, "").Trim
                Case "Özel Kod 1" : Return Tablo & "OZELKOD1"
                Case "Özel Kod 2" : Return Tablo & "OZELKOD2"
                Case "Özel Kod 3" : Return Tablo & "OZELKOD3"
                Case "Açıklama 1" : Return Tablo & "ACIKLAMA1"
                Case "Açıklama 2" : Return Tablo & "ACIKLAMA2"
                Case "Açıklama 3" : Return Tablo & "ACIKLAMA3"
            End Select
            Throw New Exception("Tanımsız kriter sahası: '" & Saha & "'")
        End Function

        Private Function Baglanti() As SqlConnection
            Return New SqlConnection(Common.ConnectionString.ConnectionString)
        End Function

        ''' <summary>Starts one pass on a background thread and returns at once.</summary>
        Public Sub Transfer()
            Dim Arkaplan As New Thread(AddressOf Aktar)
            Arkaplan.IsBackground = True
            Arkaplan.Name = "AktGenel"
            Arkaplan.Start()
        End Sub

        ''' <summary>
        ''' One transfer pass: the cards first (vouchers refer to them), then the vouchers. A
        ''' module's failure is kept in SonHatalar and the other modules go on.
        ''' </summary>
        Public Sub Aktar()
            SyncLock Kilit
                Dim Liste As New List(Of String)
                Try
                    For Each m In KartModulleri()
                        If Not m.State Then Continue For
                        Try
                            KartAktar(m)
                        Catch ex As Exception
                            Liste.Add(ModulAdi(m.Modul, m.Adi) & " kartları: " & ex.Message)
                        End Try
                    Next
                    For Each m In FisModulleri()
                        If Not m.Ayar.State Then Continue For
                        Try
                            FisAktar(m)
                        Catch ex As Exception
                            Liste.Add(ModulAdi(m.Modul, m.Adi) & " fişleri: " & ex.Message)
                        End Try
                    Next
                Catch ex As Exception
                    Liste.Add(ex.Message)
                End Try
                SyncLock HataKilit
                    Hatalar = Liste
                    SonAktarim = Now
                End SyncLock
            End SyncLock
        End Sub

#Region "Fişler"
        ''' <summary>
        ''' The module's source vouchers that match its criteria and are not in TRANSFERFIS yet:
        ''' REFNO, TARIH (first row's date), SATIR (row count), by REFNO. An empty criteria value
        ''' selects nothing. The pass and the window both use this.
        ''' </summary>
        Public Function BekleyenFisler(Baglan As SqlConnection, m As FisModul) As DataTable
            Dim Dt As New DataTable
            If m.Ayar.SahaDeger Is Nothing OrElse m.Ayar.SahaDeger.Trim = "" Then
                Dt.Columns.Add("REFNO", GetType(Integer))
                Dt.Columns.Add("TARIH", GetType(Date))
                Dt.Columns.Add("SATIR", GetType(Integer))
                Return Dt
            End If
            Dim Kolon As String = KriterKolon(m.Tablo, m.Ayar.Saha)
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.CommandTimeout = 0
            Komut.CommandText = "select F." & m.Tablo & "REFNO as REFNO, MIN(F." & m.Tablo & "TAR) as TARIH, COUNT(*) as SATIR from " &
                Common.KaynakSirket & ".." & m.Tablo & " F WITH(NOLOCK) where F." & Kolon & "=@deger and not exists (select 1 from " &
                Common.ObredexName & "..TRANSFERFIS T WITH(NOLOCK) where T.MODUL=@modul and T." & m.Anahtar & "1=F." & m.Tablo & "REFNO) " &
                "group by F." & m.Tablo & "REFNO order by F." & m.Tablo & "REFNO"
            Komut.Parameters.AddWithValue("@deger", m.Ayar.SahaDeger)
            Komut.Parameters.AddWithValue("@modul", m.Modul)
            Dim Adap As New SqlDataAdapter(Komut)
            Adap.Fill(Dt)
            Return Dt
        End Function

        ''' <summary>
        ''' Every module whose State is on, its pending vouchers in one table: MODUL, MODULADI,
        ''' REFNO, TARIH, SATIR. A module whose query fails is left out and its error added to
        ''' Hata.
        ''' </summary>
        Public Function Bekleyenler(Hata As List(Of String)) As DataTable
            Dim Sonuc As New DataTable
            Sonuc.Columns.Add("MODUL", GetType(Integer))
            Sonuc.Columns.Add("MODULADI", GetType(String))
            Sonuc.Columns.Add("REFNO", GetType(Integer))
            Sonuc.Columns.Add("TARIH", GetType(Date))
            Sonuc.Columns.Add("SATIR", GetType(Integer))
            Using Baglan = Baglanti()
                Baglan.Open()
                For Each m In FisModulleri()
                    If Not m.Ayar.State Then Continue For
                    Try
                        For Each Satir As DataRow In BekleyenFisler(Baglan, m).Rows
                            Sonuc.Rows.Add(m.Modul, ModulAdi(m.Modul, m.Adi), Satir("REFNO"), Satir("TARIH"), Satir("SATIR"))
                        Next
                    Catch ex As Exception
                        If Hata IsNot Nothing Then Hata.Add(ModulAdi(m.Modul, m.Adi) & " bekleyen fişleri: " & ex.Message)
                    End Try
                Next
            End Using
            Return Sonuc
        End Function

        Private Sub FisAktar(m As FisModul)
            Using Baglan = Baglanti()
                Baglan.Open()
                Dim Dt As DataTable = BekleyenFisler(Baglan, m)
                For Each Satir As DataRow In Dt.Rows
                    FisKopyala(Baglan, m, CInt(Satir("REFNO")))
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Copies all rows of one source voucher under the target table's next free ref and records
        ''' it, in one transaction.
        ''' </summary>
        Private Sub FisKopyala(Baglan As SqlConnection, m As FisModul, KaynakRef As Integer)
            Dim T As String = m.Tablo
            Dim Tr As SqlTransaction = Baglan.BeginTransaction
            Try
                Dim Simdi As Date = Now
                Dim Komut As New SqlCommand("select * from " & Common.KaynakSirket & ".." & T & " where " & T & "REFNO=@refno", Baglan, Tr)
                Komut.CommandTimeout = 0
                Komut.Parameters.AddWithValue("@refno", KaynakRef)
                Dim Dt As New DataTable
                Dim Adap As New SqlDataAdapter(Komut)
                Adap.Fill(Dt)

                Komut = New SqlCommand("select ISNULL(MAX(" & T & "REFNO),0)+1 from " & Common.HedefSirket & ".." & T, Baglan, Tr)
                Dim HedefRef As Integer = CInt(Komut.ExecuteScalar)

                For Each Satir As DataRow In Dt.Rows
                    Satir(T & "REFNO") = HedefRef
                    If Dt.Columns.Contains(T & "SEVIYE") AndAlso Not Param.SeviyeSistem Then Satir(T & "SEVIYE") = Param.SeviyeNo
                    If Dt.Columns.Contains(T & "KAYITKULKOD") AndAlso Not Param.KayitSistem Then Satir(T & "KAYITKULKOD") = Param.KayitKulKod
                    If Dt.Columns.Contains(T & "KAYITTARIH") Then Satir(T & "KAYITTARIH") = Simdi
                    SatirEkle(Baglan, Tr, Common.HedefSirket & ".." & T, Satir)
                Next

                Komut = New SqlCommand("insert into " & Common.ObredexName & "..TRANSFERFIS (MODUL," & m.Anahtar & "1," & m.Anahtar & "2) values (@modul,@refno1,@refno2)", Baglan, Tr)
                Komut.Parameters.AddWithValue("@modul", m.Modul)
                Komut.Parameters.AddWithValue("@refno1", KaynakRef)
                Komut.Parameters.AddWithValue("@refno2", HedefRef)
                Komut.ExecuteNonQuery()

                Komut = New SqlCommand("insert into " & Common.ObredexName & "..TRANSFERHAR (TARIH,KAYNAK,HEDEF,REFNO,MODUL) values (@tarih,@kaynak,@hedef,@refno,@modul)", Baglan, Tr)
                Komut.Parameters.AddWithValue("@tarih", Simdi)
                Komut.Parameters.AddWithValue("@kaynak", Common.KaynakSirket)
                Komut.Parameters.AddWithValue("@hedef", Common.HedefSirket)
                Komut.Parameters.AddWithValue("@refno", KaynakRef)
                Komut.Parameters.AddWithValue("@modul", m.Modul)
                Komut.ExecuteNonQuery()

                Tr.Commit()
            Catch ex As Exception
                Try
                    Tr.Rollback()
                Catch ex2 As Exception

                End Try
                Throw New Exception("Ref. No " & KaynakRef & ": " & ex.Message, ex)
            End Try
        End Sub
#End Region

#Region "Kartlar"
        ''' <summary>
        ''' Adds the source cards missing in the target and, where Degistir is on, updates the
        ''' target cards that differ from the source (SEVIYE and KAYITKULKOD not compared). Each
        ''' card and its TRANSFERKART row go in one transaction.
        ''' </summary>
        Private Sub KartAktar(m As KartModul)
            Using Baglan = Baglanti()
                Baglan.Open()
                Dim Kaynak As New DataTable
                Dim Hedef As New DataTable
                Dim Komut As New SqlCommand("select * from " & Common.KaynakSirket & ".." & m.Tablo & " WITH(NOLOCK)", Baglan)
                Komut.CommandTimeout = 0
                Dim Adap As New SqlDataAdapter(Komut)
                Adap.Fill(Kaynak)
                Komut = New SqlCommand("select * from " & Common.HedefSirket & ".." & m.Tablo & " WITH(NOLOCK)", Baglan)
                Komut.CommandTimeout = 0
                Adap = New SqlDataAdapter(Komut)
                Adap.Fill(Hedef)

                Dim HedefKart As New Dictionary(Of String, DataRow)(StringComparer.OrdinalIgnoreCase)
                For Each Satir As DataRow In Hedef.Rows
                    Dim Kod As String = Satir(m.KodKolon).ToString.Trim
                    If Not HedefKart.ContainsKey(Kod) Then HedefKart.Add(Kod, Satir)
                Next

                Dim Seviye As String = m.Onek & "SEVIYE"
                Dim KulKod As String = m.Onek & "KAYITKULKOD"
                For Each Satir As DataRow In Kaynak.Rows
                    Dim Kod As String = Satir(m.KodKolon).ToString.Trim
                    If Kod = "" Then Continue For
                    Dim HedefSatir As DataRow = Nothing
                    Dim Islem As String
                    If HedefKart.TryGetValue(Kod, HedefSatir) Then
                        If Not m.Degistir OrElse Not Farkli(Satir, HedefSatir, m.KodKolon, Seviye, KulKod) Then Continue For
                        Islem = "Güncelleme"
                    Else
                        Islem = "Ekleme"
                    End If
                    If Kaynak.Columns.Contains(Seviye) AndAlso Not Param.KartSeviyeSistem Then Satir(Seviye) = Param.KartSeviyeNo
                    If Kaynak.Columns.Contains(KulKod) AndAlso Not Param.KartKayitSistem Then Satir(KulKod) = Param.KartKayitKulKod

                    Dim Tr As SqlTransaction = Baglan.BeginTransaction
                    Try
                        If HedefSatir Is Nothing Then
                            SatirEkle(Baglan, Tr, Common.HedefSirket & ".." & m.Tablo, Satir)
                        Else
                            SatirGuncelle(Baglan, Tr, Common.HedefSirket & ".." & m.Tablo, Satir, m.KodKolon, HedefSatir(m.KodKolon))
                        End If
                        Komut = New SqlCommand("insert into " & Common.ObredexName & "..TRANSFERKART (MODUL,KOD,ISLEM,TARIH,KAYNAK,HEDEF) values (@modul,@kod,@islem,@tarih,@kaynak,@hedef)", Baglan, Tr)
                        Komut.Parameters.AddWithValue("@modul", m.Modul)
                        Komut.Parameters.AddWithValue("@kod", Kod)
                        Komut.Parameters.AddWithValue("@islem", Islem)
                        Komut.Parameters.AddWithValue("@tarih", Now)
                        Komut.Parameters.AddWithValue("@kaynak", Common.KaynakSirket)
                        Komut.Parameters.AddWithValue("@hedef", Common.HedefSirket)
                        Komut.ExecuteNonQuery()
                        Tr.Commit()
                        ' A code repeated in the source is then compared with the card just added, not added twice.
                        If HedefSatir Is Nothing Then HedefKart(Kod) = Satir
                    Catch ex As Exception
                        Try
                            Tr.Rollback()
                        Catch ex2 As Exception

                        End Try
                        Throw New Exception("Kod " & Kod & ": " & ex.Message, ex)
                    End Try
                Next
            End Using
        End Sub

        ''' <summary>True when a column other than the key, SEVIYE and KAYITKULKOD differs (trailing blanks ignored, as SQL Server compares).</summary>
        Private Shared Function Farkli(Kaynak As DataRow, Hedef As DataRow, ParamArray Haric() As String) As Boolean
            For Each Kolon As DataColumn In Kaynak.Table.Columns
                If Haric.Contains(Kolon.ColumnName, StringComparer.OrdinalIgnoreCase) Then Continue For
                If Not Hedef.Table.Columns.Contains(Kolon.ColumnName) Then Continue For
                Dim a As Object = Kaynak(Kolon.ColumnName)
                Dim b As Object = Hedef(Kolon.ColumnName)
                If IsDBNull(a) OrElse IsDBNull(b) Then
                    If IsDBNull(a) <> IsDBNull(b) Then Return True
                ElseIf TypeOf a Is String OrElse TypeOf b Is String Then
                    If a.ToString.TrimEnd <> b.ToString.TrimEnd Then Return True
                ElseIf Not a.Equals(b) Then
                    Return True
                End If
            Next
            Return False
        End Function
#End Region

        ''' <summary>Inserts the row's columns into the table, one parameter per column.</summary>
        Private Shared Sub SatirEkle(Baglan As SqlConnection, Tr As SqlTransaction, Tablo As String, Satir As DataRow)
            Dim Komut As New SqlCommand With {.Connection = Baglan, .Transaction = Tr, .CommandTimeout = 0}
            Dim Kolonlar As New List(Of String)
            Dim Degerler As New List(Of String)
            For i = 0 To Satir.Table.Columns.Count - 1
                Kolonlar.Add(Satir.Table.Columns(i).ColumnName)
                Degerler.Add("@p" & i)
                Komut.Parameters.AddWithValue("@p" & i, Satir(i))
            Next
            Komut.CommandText = "insert into " & Tablo & " (" & String.Join(",", Kolonlar) & ") values (" & String.Join(",", Degerler) & ")"
            Komut.ExecuteNonQuery()
        End Sub

        ''' <summary>Sets every column but the key from the row, where the key equals Kod.</summary>
        Private Shared Sub SatirGuncelle(Baglan As SqlConnection, Tr As SqlTransaction, Tablo As String, Satir As DataRow, KodKolon As String, Kod As Object)
            Dim Komut As New SqlCommand With {.Connection = Baglan, .Transaction = Tr, .CommandTimeout = 0}
            Dim Atamalar As New List(Of String)
            For i = 0 To Satir.Table.Columns.Count - 1
                Dim Ad As String = Satir.Table.Columns(i).ColumnName
                If String.Equals(Ad, KodKolon, StringComparison.OrdinalIgnoreCase) Then Continue For
                Atamalar.Add(Ad & "=@p" & i)
                Komut.Parameters.AddWithValue("@p" & i, Satir(i))
            Next
            Komut.Parameters.AddWithValue("@kod", Kod)
            Komut.CommandText = "update " & Tablo & " set " & String.Join(",", Atamalar) & " where " & KodKolon & "=@kod"
            Komut.ExecuteNonQuery()
        End Sub
    End Class
End Namespace

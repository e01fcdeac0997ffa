''' <summary>
''' Loads the saved settings, showing any error, then runs XtraForm1 even when loading failed.
''' </summary>
Module Program
    Sub Main()
        Try
            ZalvoVanLibrary.Param.Read()
        Catch ex As Exception
            ZalvoVanCommon.ZalvoVan.Common.Msg.Hata(ex)
        End Try
        Application.Run(New XtraForm1)
    End Sub
End Module

Partial Class DSsales
    Partial Class DT_02_UnterDataTable

    End Class

End Class

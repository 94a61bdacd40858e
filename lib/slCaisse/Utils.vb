''' <summary>
''' Till checks and exports used by the till screens (procedures of db/40_caisse.sql).
''' </summary>
Public Module Utils

    ''' <summary>
    ''' Nothing when the till's closure declaration matches the payments of its tickets, else one
    ''' line per differing payment type.
    ''' </summary>
    Public Function GetClotureErrors(ByVal idCaisse As Integer) As String
        Dim errs As String = Nothing
        Using cmd As New slConnect.cProcExec("GetClotureErrors")
            cmd.AddParam("idCaisse", idCaisse)
            Using rd As SqlClient.SqlDataReader = cmd.ExecReader()
                While rd.Read
                    If errs IsNot Nothing Then errs &= vbNewLine
                    errs &= String.Format("{0} : déclaré {1:N2}, encaissé {2:N2}", rd("typeRegl"), rd("declaration"), rd("encaisse"))
                End While
            End Using
        End Using
        Return errs
    End Function

    ''' <summary>
    ''' Marks the statistics of a closed till as validated; False when it could not (till not closed).
    ''' </summary>
    Public Function ValidStatsJour(ByVal idCaisse As Integer) As Boolean
        Using cmd As New slConnect.cProcExec("ValidStatsCaisse")
            cmd.AddParam("idCaisse", idCaisse)
            cmd.AddParam("RETURN_VALUE", 0, ParameterDirection.ReturnValue)
            cmd.Exec()
            Return CInt(cmd.ParamValue("RETURN_VALUE")) = 0
        End Using
    End Function

    ''' <summary>
    ''' Writes the accounting entries of the tills to ExportCompta_&lt;suffix&gt;.csv in the user's
    ''' documents folder and returns the file's path.
    ''' </summary>
    Public Function ExportComptable(ByVal idCaisses As List(Of Integer), ByVal suffix As String) As String
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim fileName As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "ExportCompta_" & suffix & ".csv")
        Using w As New IO.StreamWriter(fileName, False, Text.Encoding.UTF8)
            w.WriteLine("date;magasin;compte;libelle;debit;credit")
            For Each id As Integer In idCaisses
                Using cmd As New slConnect.cProcExec("GetExportComptable")
                    cmd.AddParam("idCaisse", id)
                    Using rd As SqlClient.SqlDataReader = cmd.ExecReader()
                        While rd.Read
                            w.WriteLine(String.Join(";", CDate(rd("dateCaisse")).ToString("yyyy-MM-dd"), rd("raison_Sociale"), rd("compte"), rd("libelle"), _
                                                    CDec(rd("debit")).ToString("0.00", inv), CDec(rd("credit")).ToString("0.00", inv)))
                        End While
                    End Using
                End Using
            Next
        End Using
        Return fileName
    End Function

End Module

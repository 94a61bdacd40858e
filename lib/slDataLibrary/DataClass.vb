''' <summary>
''' Schema class of the data-set definitions read by the C1DataSet components (SchemaClassName
''' "Syvoza.slDataLibrary.DataClass"): the connection, and for a data set its table views with
''' the SQL source of each one's rows.
''' </summary>
Public Class DataClass

    Public ReadOnly Property ConnectionString As String
        Get
            Return slConnect.defs.gDBConfigMgr.cxString
        End Get
    End Property

    ''' <summary>Table view name -> SQL source, for the data set named dataSetDef (empty when unknown).</summary>
    Public Function GetTableViews(ByVal dataSetDef As String) As Dictionary(Of String, String)
        Dim views As New Dictionary(Of String, String)
        Select Case dataSetDef
            Case "DSInventLog"
                views.Add("RechInventLogDetail", "SELECT id, raison_Sociale, dateOp, description, idArt, ecart FROM RechInventLogDetail")
        End Select
        Return views
    End Function

End Class

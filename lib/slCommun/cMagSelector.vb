''' <summary>
''' The stores selected for the searches (FournMag ids), at first all the stores of GetMagList. Store records
''' the selection for the session in dbo.FilterMag (procedure SetFilterMag), where the searches read it.
''' </summary>
Public Class cMagSelector
    Private m_mags As List(Of KeyValuePair(Of Integer, String))
    Private ReadOnly m_sel As New List(Of Integer)
    Private ReadOnly saved As New Stack(Of List(Of Integer))

    ''' <summary>The stores (id, name), read once from the database.</summary>
    Public ReadOnly Property MagList As List(Of KeyValuePair(Of Integer, String))
        Get
            LoadMags()
            Return m_mags
        End Get
    End Property

    Private Sub LoadMags()
        If m_mags IsNot Nothing Then Return
        m_mags = New List(Of KeyValuePair(Of Integer, String))
        Using cmd As New slConnect.cProcExec("GetMagList"), rd As SqlClient.SqlDataReader = cmd.ExecReader()
            While rd.Read
                m_mags.Add(New KeyValuePair(Of Integer, String)(rd.GetInt32(0), rd.GetString(1)))
            End While
        End Using
        m_sel.AddRange(m_mags.Select(Function(m) m.Key))
    End Sub

    ''' <summary>Ids of the selected stores.</summary>
    Public ReadOnly Property Selected As List(Of Integer)
        Get
            LoadMags()
            Return m_sel
        End Get
    End Property

    ''' <summary>Records the selection for the session's searches.</summary>
    Public Sub Store()
        Using cmd As New slConnect.cProcExec("SetFilterMag")
            cmd.AddParam("ids", String.Join(",", Selected))
            cmd.Exec()
        End Using
    End Sub

    Public Sub SaveMagSelection()
        saved.Push(New List(Of Integer)(Selected))
    End Sub

    ''' <summary>Puts back the selection of the last SaveMagSelection, in memory and in the database.</summary>
    Public Sub RestoreMagSelection()
        m_sel.Clear()
        m_sel.AddRange(saved.Pop())
        Store()
    End Sub
End Class

Public Module defs
    ''' <summary>Store selection of the searches; the program's main window creates it.</summary>
    Public gMagSelector As cMagSelector
End Module

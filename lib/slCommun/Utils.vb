Imports System.Globalization
Imports C1.Win.C1FlexGrid

Public Module Utils
    ''' <summary>
    ''' Writes the rows firstRow..lastRow of the grid to a PHL file for a handheld terminal, one line
    ''' "code;quantity" per row (";price" added when priceCol >= 0). fileName Nothing asks where to write;
    ''' append adds to the file instead of replacing it; skipZero leaves out the rows whose quantity is 0.
    ''' Returns the number of lines written, -1 when the user cancelled.
    ''' </summary>
    Public Function ExportToPHL(ByVal grid As C1FlexGrid, ByVal firstRow As Integer, ByVal lastRow As Integer, ByVal codeCol As Integer, ByVal qtyCol As Integer,
                                ByVal fileName As String, ByVal priceCol As Integer, ByVal append As Boolean, ByVal skipZero As Boolean) As Integer
        If fileName Is Nothing Then
            Using dlg As New SaveFileDialog With {.Filter = "Fichiers PHL (*.phl)|*.phl", .DefaultExt = "phl", .FileName = "export.phl"}
                If dlg.ShowDialog() <> DialogResult.OK Then Return -1
                fileName = dlg.FileName
            End Using
        End If
        Dim n As Integer = 0
        Using w As New IO.StreamWriter(fileName, append)
            For r As Integer = firstRow To lastRow
                Dim qty As Decimal = CDec(grid(r, qtyCol))
                If skipZero AndAlso qty = 0 Then Continue For
                Dim line As String = CStr(grid(r, codeCol)) & ";" & qty.ToString("0.###", CultureInfo.InvariantCulture)
                If priceCol >= 0 Then line &= ";" & CDec(grid(r, priceCol)).ToString("0.00", CultureInfo.InvariantCulture)
                w.WriteLine(line)
                n += 1
            Next
        End Using
        Return n
    End Function
End Module

Public Class cArtInfo
    ''' <summary>The article's description (procedure GetArtInfo), "" when there is no such article.</summary>
    Public Shared Function GetArtInfo(ByVal idArt As String) As String
        Using cmd As New slConnect.cProcExec("GetArtInfo")
            cmd.AddParam("idArt", CLng(idArt))
            Using rd As SqlClient.SqlDataReader = cmd.ExecReader()
                Return If(rd.Read(), rd.GetString(0), "")
            End Using
        End Using
    End Function
End Class

' Lists cancelled sales in a grid and lets the user open one in the cash-register edit dialog.
' FillGrid runs the GetVentesAnnulees procedure and copies each result row into the grid by
' position, so the column descriptions, the colDef enum and the procedure's column order must all
' agree. ZoomGrid reads the hidden store id and the sale date and time from the chosen row. It
' saves the global store selection before the dialog and restores it afterwards.
Imports C1.Win.C1FlexGrid
Imports Syvoza.slBase

Public Class frmVentesAnnulees

    ''' <summary>
    ''' The order of these descriptions matches colDef. The two hidden integer columns hold the
    ''' store and cash register ids, which are needed for zooming but not shown.
    ''' </summary>
    Dim myColList As List(Of slCommun.cGridColDesc) = New List(Of slCommun.cGridColDesc) From _
            {New slCommun.cGridColDesc("Magasin", slCommun.cGridColDesc.gridColType.String), _
             New slCommun.cGridColDesc("Date/Heure", slCommun.cGridColDesc.gridColType.DateHeure), _
             New slCommun.cGridColDesc("Montant", slCommun.cGridColDesc.gridColType.Decimal), _
             New slCommun.cGridColDesc("Vendeur", slCommun.cGridColDesc.gridColType.String), _
             New slCommun.cGridColDesc("Articles", slCommun.cGridColDesc.gridColType.String), _
             New slCommun.cGridColDesc("Cloturée", slCommun.cGridColDesc.gridColType.Boolean), _
             New slCommun.cGridColDesc("idMag", slCommun.cGridColDesc.gridColType.Integer, slCommun.cGridColDesc.flagHidden), _
             New slCommun.cGridColDesc("idCaisse", slCommun.cGridColDesc.gridColType.Integer, slCommun.cGridColDesc.flagHidden)}

    Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

        szDialog.AutoSizeMode = C1.Win.C1Sizer.AutoSizeEnum.Grid

        Me.ColList = myColList

        fixedRows = 1
        hasTotalRow = False
        RequiredAccess = Syvoza.slBase.UserAccess.A_REFERENT
        SetIcon(My.Resources.Caisse_Annul_16)
    End Sub

    Public Enum colDef
        mag
        dateVente
        montant
        vendeur
        articles
        closed
        idMag
        idCaisse
        ''' <summary>
        ''' Sentinel whose value, 8, equals the number of real columns, and which serves as the
        ''' copy-loop bound.
        ''' </summary>
        lastCol
    End Enum

    ''' <summary>
    ''' One row a cancelled sale of the selected stores over the period, its columns in colDef order.
    ''' </summary>
    Protected Overrides Function FillGrid() As Integer
        ucDateSel.Store()
        Using Cmd As New slConnect.cProcExec("GetVentesAnnulees")
            Using rd As SqlClient.SqlDataReader = Cmd.ExecReader()
                While rd.Read
                    With fgResult.Rows.Add
                        ' Reader columns 0 through 7 are copied positionally into the new row. The
                        ' procedure must return at least these eight columns in colDef order, and
                        ' any extra columns are ignored.
                        For col As Integer = 0 To colDef.lastCol - 1
                            .Item(col) = rd(col)
                        Next
                    End With
                    ' The implicit function-name variable starts at 0 and counts the rows added,
                    ' which becomes the return value.
                    FillGrid += 1
                End While
            End Using
        End Using
    End Function

    Protected Overrides Sub ZoomGrid(gridRow As Row)
        ' The global store selection is saved before the dialog, so a change made inside the
        ' dialog is undone by RestoreMagSelection afterwards.
        slCommun.defs.gMagSelector.SaveMagSelection()

        Using fAnnul As New slCaisse.frmCaisseEdit()
            ' The sale timestamp is split into a short date string and a 24-hour "HH:mm" time, for
            ' example 14:05, so seconds are dropped.
            fAnnul.ShowDialog(CInt(gridRow(colDef.idMag)), CDate(gridRow(colDef.dateVente)).ToShortDateString, CDate(gridRow(colDef.dateVente)).ToString("HH:mm"))
        End Using

        slCommun.defs.gMagSelector.RestoreMagSelection()

    End Sub


End Class

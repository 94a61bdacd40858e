''' <summary>
''' Chooses a period (first and last day, both included); Store records it for the session in
''' dbo.FilterPeriode, where the search procedures read it.
''' </summary>
Public Class ucDateRange
    Inherits UserControl

    ''' <summary>
    ''' Either picker raises it, with this control as the sender.
    ''' </summary>
    Public Event ValueChanged As EventHandler

    Private ReadOnly lblTitle As New Label With {.AutoSize = True, .Location = New Point(0, 4), .Text = "Période:"}
    Private ReadOnly dtDeb As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100}
    Private ReadOnly lblAu As New Label With {.AutoSize = True, .Text = "au"}
    Private ReadOnly dtFin As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100}

    Public Sub New()
        dtFin.Value = Date.Today
        ' The period starts on the first of the current month and ends today, e.g. on the 15th it
        ' runs from the 1st to the 15th.
        dtDeb.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        Controls.AddRange({lblTitle, dtDeb, lblAu, dtFin})
        Size = New Size(330, 24)
        AddHandler dtDeb.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        AddHandler dtFin.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Each part is placed from the right edge of the one before it, so a longer title pushes both
    ''' pickers right; the labels sit 4 pixels lower to line up with the pickers' text.
    ''' </summary>
    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        MyBase.OnLayout(e)
        dtDeb.Location = New Point(lblTitle.Right + 4, 0)
        lblAu.Location = New Point(dtDeb.Right + 4, 4)
        dtFin.Location = New Point(lblAu.Right + 4, 0)
    End Sub

    Public Property TitleText As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
            ' PerformLayout runs OnLayout again, so the pickers follow the new width of the
            ' auto-sized title.
            PerformLayout()
        End Set
    End Property

    Public Property TitleBold As Boolean
        Get
            Return lblTitle.Font.Bold
        End Get
        Set(ByVal value As Boolean)
            ' The new font is built from the control's Font, not from the label's current one.
            lblTitle.Font = New Font(Font, If(value, FontStyle.Bold, FontStyle.Regular))
            PerformLayout()
        End Set
    End Property

    Public Property StartDate As Date
        Get
            ' .Date drops any time of day the picker holds, so the period is whole days.
            Return dtDeb.Value.Date
        End Get
        Set(ByVal value As Date)
            dtDeb.Value = value
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return dtFin.Value.Date
        End Get
        Set(ByVal value As Date)
            dtFin.Value = value
        End Set
    End Property

    ''' <summary>Records the period for the session (procedure SetFilterPeriode).</summary>
    Public Sub Store()
        Using cmd As New slConnect.cProcExec("SetFilterPeriode")
            cmd.AddParam("dateDeb", StartDate)
            cmd.AddParam("dateFin", EndDate)
            cmd.Exec()
        End Using
    End Sub
End Class

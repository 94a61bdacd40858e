' Stand-in for the third-party layout container (namespace C1.Win.C1Sizer: C1Sizer, AutoSizeEnum) that no
' registry serves. Only the members the program's forms and the product libraries call: a container whose
' children keep the bounds (and anchors) that the forms' designer code and resources give them.
Imports System.ComponentModel

Namespace C1.Win.C1Sizer

    Public Enum AutoSizeEnum
        None
        Grid
    End Enum

    Public Class C1Sizer
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>Kept as given: the children are laid out by their own bounds and anchors.</summary>
        Public Property AutoSizeMode As AutoSizeEnum
        ''' <summary>Grid description kept as given (the children's bounds already place them).</summary>
        Public Property GridDefinition As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

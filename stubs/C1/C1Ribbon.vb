' Stand-in for the third-party ribbon components (namespace C1.Win.C1Ribbon: C1StatusBar, VisualStyle) that
' no registry serves. Only the members the product libraries call: a status bar holding the base forms'
' status text and progress bar, and the visual style names.
Imports System.ComponentModel

Namespace C1.Win.C1Ribbon

    Public Enum VisualStyle
        System
    End Enum

    Public Class C1StatusBar
        Inherits StatusStrip
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

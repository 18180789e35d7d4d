' Stand-in for the same control suite under its other name, VellaZa.Suite.Controls, written for
' this project: the GradientPanel is the one in BiQubic.Suite.Controls, and IsEmpty serves Strings
' and String arrays.
Imports System.Runtime.CompilerServices

Namespace VellaZa.Suite.Controls
    Public Class GradientPanel
        Inherits BiQubic.Suite.Controls.GradientPanel
    End Class

    Public Module ExtensionMethods
        <Extension()> Public Function IsEmpty(ByVal value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function

        <Extension()> Public Function IsEmpty(ByVal values As String()) As Boolean
            Return values Is Nothing OrElse values.Length = 0
        End Function
    End Module
End Namespace

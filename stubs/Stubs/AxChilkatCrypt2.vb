' Stand-in for the ActiveX wrapper of Chilkat's Crypt2 component (AxCHILKATCRYPT2Lib), which sits
' unseen on the purchase form. A plain control with what the designer sets: Mono's AxHost cannot
' create an ActiveX window, and the purchase form must open.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxCHILKATCRYPT2Lib

    Public Class AxChilkatCrypt2
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace

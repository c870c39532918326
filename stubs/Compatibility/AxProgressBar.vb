' Stand-in for AxComctlLib.AxProgressBar, the ActiveX wrapper of the Common Controls progress bar
' (no COM here): a Windows Forms progress bar with the members SnapOK uses.
Namespace AxComctlLib

    Public Class AxProgressBar
        Inherits ProgressBar
        Implements ISupportInitialize

        Public Property Max() As Integer
            Get
                Return Maximum
            End Get
            Set(ByVal value As Integer)
                Maximum = value
            End Set
        End Property

        Public Property Min() As Integer
            Get
                Return Minimum
            End Get
            Set(ByVal value As Integer)
                Minimum = value
            End Set
        End Property

        ' The saved ActiveX state; a Windows Forms bar has no use for it.
        Public Property OcxState() As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

' Stand-in for the ActiveX chart control AxMSChart (no ActiveX here): a plain control that keeps its settings.
Namespace AxMSChart20Lib

    Public Class AxMSChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ChartSelected(ByVal sender As Object, ByVal e As _DMSChartEvents_ChartSelectedEvent)

        Public Property DataSource As Object
        Public Property OcxState As AxHost.State
        Public Property chartType As Integer

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ChartSelected(Me, New _DMSChartEvents_ChartSelectedEvent())
        End Sub
    End Class

    ''' <summary>Arguments of ChartSelected.</summary>
    Public Class _DMSChartEvents_ChartSelectedEvent
        Inherits EventArgs
    End Class

End Namespace

Imports System.Globalization.CultureInfo
Imports FENVEZO.FENVEZOStruct
Imports FENVEZO.Z21
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region

End Class

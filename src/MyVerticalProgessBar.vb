''' <summary>
''' Eine Senkrecht stehende Progressbar, welche stufenlos von 0 bis 100 % anzeigen kann.
''' </summary>
Public Class MyVerticalProgessBar
    Inherits ProgressBar

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            ' The style bit is merged into the base parameters, so the progress bar keeps its own
            ' styles.
            cp.Style = cp.Style Or 4

            Return cp
        End Get
    End Property
End Class

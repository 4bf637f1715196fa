' Stand-in for Cliver.IconRoutines: gives the running program's icon; not the real library.
Namespace Cliver

    Public Class IconRoutines

        Private Shared _hostIcon As Icon

        ''' <summary>
        ''' The icon of the running executable, or the system's application icon when it cannot be
        ''' read (as under Mono). Read once and then kept.
        ''' </summary>
        Public Shared ReadOnly Property HostIcon As Icon
            Get
                If _hostIcon Is Nothing Then
                    Try
                        _hostIcon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)
                    Catch
                        _hostIcon = Nothing
                    End Try
                    If _hostIcon Is Nothing Then _hostIcon = SystemIcons.Application
                End If
                Return _hostIcon
            End Get
        End Property
    End Class
End Namespace

' Stand-in for the application framework's wait window (MicroFour.StrataFrame.Messaging), which no
' registry serves: a small window with a title and a message, shown without blocking.

Namespace Messaging

    Public Enum MessagingCardinalPosition
        CentreScreen
    End Enum

    Public Class WaitWindow
        Inherits Component

        Private _window As Form
        Private ReadOnly _titleLabel As New Label With {.AutoSize = True, .Dock = DockStyle.Top, .Padding = New Padding(8)}
        Private ReadOnly _messageLabel As New Label With {.AutoSize = True, .Dock = DockStyle.Top, .Padding = New Padding(8)}

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property AutoSizeForm As Boolean
        Public Property DisplayTitle As Boolean
        Public Property Message As String
        Public Property MessageFont As Font
        Public Property ShowInScreen As Boolean
        Public Property SynchronizingObject As ISynchronizeInvoke
        Public Property Title As String
        Public Property TitleFont As Font
        Public Property WaitWindowLocation As MessagingCardinalPosition

        ''' <summary>Shows the message centred on the screen and returns at once.</summary>
        Public Sub ShowWaitWindow(ByVal message As String)
            If _window Is Nothing Then
                _window = New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.CenterScreen,
                    .ShowInTaskbar = False, .TopMost = True, .AutoSize = AutoSizeForm, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
                _window.Controls.AddRange(New Control() {_messageLabel, _titleLabel})
            End If
            Me.Message = message
            _titleLabel.Text = Title
            _titleLabel.Font = TitleFont
            _titleLabel.Visible = DisplayTitle
            _messageLabel.Text = message
            _messageLabel.Font = MessageFont
            _window.Show()
            _window.Refresh()
        End Sub

        Public Sub HideWaitWindow()
            If _window IsNot Nothing Then _window.Hide()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _window IsNot Nothing Then _window.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

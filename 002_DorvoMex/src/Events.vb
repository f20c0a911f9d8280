Imports Microsoft.VisualBasic
Imports System

''' <summary>
''' Describes one tray balloon notification and shows it as part of construction. Each constructor
''' stores its arguments, then displays them on frmDashboard.TrayIcon if that icon is visible.
''' </summary>
Public Class NotificationMessage
    Private _Message As String
    Private _Title As String
    Private _Duration As Integer
    Private _Icon As ToolTipIcon
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(value As String)
            _Message = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property

    Public Property Duration() As Integer
        Get
            Return _Duration
        End Get
        Set(value As Integer)
            _Duration = value
        End Set
    End Property

    Public Property Icon() As ToolTipIcon
        Get
            Return _Icon
        End Get
        Set(value As ToolTipIcon)
            _Icon = value
        End Set
    End Property

    ''' <summary>
    ''' This overload always shows the Info icon and leaves the Icon property at its default value.
    ''' </summary>
    Public Sub New(_Message As String, _Title As String, _Duration As Integer)
        Me.Message = _Message
        Me.Title = _Title
        Me.Duration = _Duration
        ' Any exception from the tray icon is swallowed, so creating a message never fails; a
        ' hidden or unavailable icon just means nothing appears.
        Try
            If frmDashboard.TrayIcon.Visible = True Then
                frmDashboard.TrayIcon.BalloonTipIcon = ToolTipIcon.Info
                frmDashboard.TrayIcon.BalloonTipText = Me.Message
                frmDashboard.TrayIcon.BalloonTipTitle = Me.Title
                ' Duration is in seconds and ShowBalloonTip takes milliseconds, so a Duration of 5
                ' becomes 5000.
                frmDashboard.TrayIcon.ShowBalloonTip(Me.Duration * 1000)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works like the other constructor, but stores the given icon in Icon and shows the balloon
    ''' with it.
    ''' </summary>
    Public Sub New(_Message As String, _Title As String, _Duration As Integer,
                   _Icon As ToolTipIcon)
        Me.Message = _Message
        Me.Title = _Title
        Me.Duration = _Duration
        Me.Icon = _Icon
        Try
            If frmDashboard.TrayIcon.Visible = True Then
                frmDashboard.TrayIcon.BalloonTipIcon = Me.Icon
                frmDashboard.TrayIcon.BalloonTipText = Me.Message
                frmDashboard.TrayIcon.BalloonTipTitle = Me.Title
                frmDashboard.TrayIcon.ShowBalloonTip(Me.Duration * 1000)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' Holds a quick launch link's name, image location and URL, with no behaviour of its own. Name is
''' typed Object, so callers may store any value there.
''' </summary>
Friend Class QuickLaunchLinkItem
    Private _Name As Object
    Private _ImageLocation As String
    Private _URL As String

    Public Property Name() As Object
        Get
            Return _Name
        End Get
        Set(value As Object)
            _Name = value
        End Set
    End Property

    Public Property ImageLocation() As String
        Get
            Return _ImageLocation
        End Get
        Set(value As String)
            _ImageLocation = value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return _URL
        End Get
        Set(value As String)
            _URL = value
        End Set
    End Property
End Class

' Shows the saved routes in a list and marks each one active when a matching entry exists in the
' Windows route table. Refreshing runs on a background worker: DoWork loads the route table and,
' only if that load succeeds, the saved settings list. RunWorkerCompleted then rebuilds the list
' view on the UI thread from those two shared properties. Menu actions change the first selected
' route through RoutesSettings and then ask for a refresh. A refresh request is dropped while
' another one is still running.
Imports System.Windows.Forms.ListViewItem

Public Class frmRoutes

    ''' <summary>
    ''' Snapshot of the route table, written by the worker thread and read by the completion
    ''' handler.
    ''' </summary>
    Private _WindowsRouteTable As WindowsRouteTableList
    Private Property WindowsRouteTable() As WindowsRouteTableList
        Get
            Return _WindowsRouteTable
        End Get
        Set(ByVal value As WindowsRouteTableList)
            _WindowsRouteTable = value
        End Set
    End Property

    ''' <summary>
    ''' Set by DoWork. It is False when loading the route table threw, which makes the completion
    ''' handler leave the list empty.
    ''' </summary>
    Private _WindowsRouteTableLoaded As Boolean = False
    Private Property WindowsRouteTableLoaded() As Boolean
        Get
            Return _WindowsRouteTableLoaded
        End Get
        Set(ByVal value As Boolean)
            _WindowsRouteTableLoaded = value
        End Set
    End Property

    ''' <summary>
    ''' Replaced only after the route table loads; a failed refresh keeps the previously loaded
    ''' list.
    ''' </summary>
    Private _RoutesSettingsList As RoutesSettingsList
    Private Property RoutesSettingsList() As RoutesSettingsList
        Get
            Return _RoutesSettingsList
        End Get
        Set(ByVal value As RoutesSettingsList)
            _RoutesSettingsList = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by all the menu handlers to activate, deactivate, delete and edit saved routes.
    ''' </summary>
    Public RoutesSettings As RoutesSettings

    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTCAPTION As Integer = 2

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Releasing mouse capture lets the default window procedure treat the press as a caption
        ' click, so dragging the picture box moves the form.
        PictureBox1.Capture = False
        Dim msg As Message = Message.Create(Me.Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
        Me.DefWndProc(msg)
    End Sub

    Private Sub btnWindowMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnWindowExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowExit.Click
        Me.Close()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        RoutesSettings = New RoutesSettings

    End Sub

    ''' <summary>
    ''' A request made while the worker is busy is dropped, not queued, and any exception from
    ''' starting the worker is swallowed.
    ''' </summary>
    Public Sub RefreshRoutes()
        Try
            If Not Me.refreshRoutesWorker.IsBusy Then
                Me.refreshRoutesWorker.RunWorkerAsync()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmRoutes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.RefreshRoutes()
    End Sub

    Private Sub ActivateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateToolStripMenuItem.Click
        Dim item As RoutesSettingsItem
        Try
            If lstRoutes.SelectedItems.Count > 0 Then
                ' The list only ever holds RoutesSettingsItem objects added by the completion
                ' handler, so the cast holds; only the first selected item is acted on.
                item = CType(lstRoutes.SelectedItems(0), RoutesSettingsItem)
                ' On success the list is refreshed; on failure only a message is shown, while an
                ' exception falls through to a refresh.
                If Me.RoutesSettings.Activate(item.IpAddress, item.NetmaskAddress, item.GatewayAddress) Then
                    Me.RefreshRoutes()
                Else
                    MessageBox.Show("An error occured whilst activating the route.", "VPN Secure Me", MessageBoxButtons.OK)
                End If
            Else
                ' With nothing selected the click just reloads the list.
                Me.RefreshRoutes()
            End If
        Catch ex As Exception
            Me.RefreshRoutes()
        End Try
    End Sub

    Private Sub DeactivateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeactivateToolStripMenuItem.Click
        Dim item As RoutesSettingsItem
        Try
            If lstRoutes.SelectedItems.Count > 0 Then
                item = CType(lstRoutes.SelectedItems(0), RoutesSettingsItem)
                If Me.RoutesSettings.Deactivate(item.IpAddress, item.NetmaskAddress) Then
                    Me.RefreshRoutes()
                Else
                    MessageBox.Show("An error occured whilst activating the route.", "VPN Secure Me", MessageBoxButtons.OK)
                End If
            Else
                Me.RefreshRoutes()
            End If
        Catch ex As Exception
            Me.RefreshRoutes()
        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim item As RoutesSettingsItem
        Try
            If lstRoutes.SelectedItems.Count > 0 Then
                item = CType(lstRoutes.SelectedItems(0), RoutesSettingsItem)
                ' The deactivation result is ignored, so the delete goes ahead even if the route
                ' could not be removed from the system.
                Me.RoutesSettings.Deactivate(item.IpAddress, item.NetmaskAddress)
                If Me.RoutesSettings.Delete(item.DomainName, item.IpAddress, item.GatewayAddress) Then
                    Me.RefreshRoutes()
                Else
                    MessageBox.Show("An error occured whilst deleting the route.", "VPN Secure Me", MessageBoxButtons.OK)
                End If
            Else
                Me.RefreshRoutes()
            End If
        Catch ex As Exception
            Me.RefreshRoutes()
        End Try
    End Sub

    Private Sub ToggleStartupActivationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleStartupActivationToolStripMenuItem.Click
        If lstRoutes.SelectedItems.Count > 0 Then
            Dim item As RoutesSettingsItem = CType(lstRoutes.SelectedItems(0), RoutesSettingsItem)
            ' The flag is inverted from the item's current value and all other fields are passed
            ' back unchanged; the refresh runs whatever Edit returns.
            Dim activeOnStartup As Boolean = Not item.ActiveOnStartup
            Me.RoutesSettings.Edit(item.DomainName, item.IpAddress, item.GatewayAddress, item.NetmaskAddress, activeOnStartup, item.DeactivateOnExit)
            Me.RefreshRoutes()
        End If
    End Sub

    Private Sub ToggleExitDeactivationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleExitDeactivationToolStripMenuItem.Click
        If lstRoutes.SelectedItems.Count > 0 Then
            Dim item As RoutesSettingsItem = CType(lstRoutes.SelectedItems(0), RoutesSettingsItem)
            Dim deactivationOnExit As Boolean = Not item.DeactivateOnExit
            Me.RoutesSettings.Edit(item.DomainName, item.IpAddress, item.GatewayAddress, item.NetmaskAddress, item.ActiveOnStartup, deactivationOnExit)
            Me.RefreshRoutes()
        End If
    End Sub

    Private Sub refreshRoutesWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles refreshRoutesWorker.DoWork
        Try
            ' The table is filled in a local and assigned only after LoadAll returns, so an
            ' exception never leaves a partly loaded table in the property.
            Dim routeTable As New WindowsRouteTableList
            routeTable.LoadAll()
            Me.WindowsRouteTable = routeTable
            Me.WindowsRouteTableLoaded = True
        Catch ex As Exception
            Me.WindowsRouteTableLoaded = False
        End Try
        If Me.WindowsRouteTableLoaded Then
            Dim settingsList As New RoutesSettingsList
            settingsList.Load()
            Me.RoutesSettingsList = settingsList
        End If

    End Sub

    Private Sub refreshRoutesWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles refreshRoutesWorker.RunWorkerCompleted
        Dim active As Boolean

        ' Clearing first means a failed load or an empty settings list leaves the view empty, not
        ' stale.
        lstRoutes.Items.Clear()

        ' The loaded flag is checked first with AndAlso, so Count is not read when the settings
        ' list was never loaded.
        If Me.WindowsRouteTableLoaded AndAlso Me.RoutesSettingsList.Count > 0 Then

            lstRoutes.Items.Clear()
            For Each l As RoutesSettingsItem In Me.RoutesSettingsList
                active = Me.WindowsRouteTable.Exists(Function(x) x.Caption.Trim = l.IpAddress AndAlso x.Gateway.Trim = l.GatewayAddress.Trim)
                l.Active = active
                ' Sub-item 6 holds the active column's yes/no text, which is rewritten on every
                ' refresh.
                l.SubItems(6).Text = BooleanConverter.FromBooleanToYesNo(l.Active)
                lstRoutes.Items.Add(l)
            Next

        End If

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.RefreshRoutes()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmR As New frmRoutesAdd()

        ' ShowDialog blocks until the add form closes, so the refresh that follows includes any
        ' route added there.
        frmR.ShowDialog()

        Me.RefreshRoutes()
    End Sub
End Class

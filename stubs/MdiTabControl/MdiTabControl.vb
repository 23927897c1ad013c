' Stand-in for the MdiTabControl tab-control library that the program's designer uses
' (Form1.Designer.vb creates MdiTabControl.TabControl; Form1.vb opens forms in it as tabs).
' It gives only what Form1 uses: the designer properties, TabPages.Add(Form) and
' TabPages.SetToTabPackShow(TabPage). A plain Windows Forms TabControl shows the tabs.
' The user closes the current tab with the "关闭" item of the tab strip's context menu
' (right-click a tab) or by middle-clicking a tab; that calls the hosted form's Close().
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace MdiTabControl

    ''' <summary>The tab control: one tab per hosted form.</summary>
    Public Class TabControl
        Inherits UserControl

        Private ReadOnly _strip As System.Windows.Forms.TabControl
        Private ReadOnly _menu As ContextMenuStrip
        Private ReadOnly _pages As TabPageCollection
        Private _menuRenderer As ToolStripRenderer
        Private _renderMode As ToolStripRenderMode = ToolStripRenderMode.ManagerRenderMode

        Public Sub New()
            _strip = New System.Windows.Forms.TabControl()
            _strip.Dock = DockStyle.Fill
            _menu = New ContextMenuStrip()
            Dim closeItem As New ToolStripMenuItem("关闭")
            AddHandler closeItem.Click, Sub(s, e) CloseSelectedTab()
            _menu.Items.Add(closeItem)
            AddHandler _strip.MouseUp, AddressOf Strip_MouseUp
            Controls.Add(_strip)
            _pages = New TabPageCollection(Me)
        End Sub

        ''' <summary>The open pages.</summary>
        Public ReadOnly Property TabPages As TabPageCollection
            Get
                Return _pages
            End Get
        End Property

        ''' <summary>Renderer of the tab strip's context menu.</summary>
        Public Property MenuRenderer As ToolStripRenderer
            Get
                Return _menuRenderer
            End Get
            Set(value As ToolStripRenderer)
                _menuRenderer = value
                ApplyMenuLook()
            End Set
        End Property

        ''' <summary>Render mode of the context menu; a MenuRenderer that is set wins.</summary>
        Public Property RenderMode As ToolStripRenderMode
            Get
                Return _renderMode
            End Get
            Set(value As ToolStripRenderMode)
                _renderMode = value
                ApplyMenuLook()
            End Set
        End Property

        ' The original draws its tabs itself with these; here they are kept and not drawn.
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.Default
        Public Property TabBorderEnhanced As Boolean
        Public Property TabCloseButtonImage As Image
        Public Property TabCloseButtonImageDisabled As Image
        Public Property TabCloseButtonImageHot As Image
        Public Property TabGlassGradient As Boolean
        Public Property TabOffset As Integer

        Private Sub ApplyMenuLook()
            If _menuRenderer IsNot Nothing Then
                _menu.Renderer = _menuRenderer
            ElseIf _renderMode <> ToolStripRenderMode.Custom Then
                _menu.RenderMode = _renderMode
            End If
        End Sub

        Friend ReadOnly Property Strip As System.Windows.Forms.TabControl
            Get
                Return _strip
            End Get
        End Property

        ' Right-click on a tab selects it and offers "关闭"; middle-click closes it.
        Private Sub Strip_MouseUp(sender As Object, e As MouseEventArgs)
            For i As Integer = 0 To _strip.TabCount - 1
                If _strip.GetTabRect(i).Contains(e.Location) Then
                    _strip.SelectedIndex = i
                    If e.Button = MouseButtons.Right Then
                        _menu.Show(_strip, e.Location)
                    ElseIf e.Button = MouseButtons.Middle Then
                        CloseSelectedTab()
                    End If
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>Asks the form of the current tab to close. If its FormClosing cancels, the tab stays.</summary>
        Public Sub CloseSelectedTab()
            Dim page As TabPage = TryCast(_strip.SelectedTab, TabPage)
            If page IsNot Nothing AndAlso page.Form IsNot Nothing AndAlso Not page.Form.IsDisposed Then
                page.Form.Close()
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A tab that hosts one form.</summary>
    Public Class TabPage
        Inherits System.Windows.Forms.TabPage

        Private ReadOnly _form As Form

        Friend Sub New(form As Form)
            MyBase.New(form.Text)
            _form = form
        End Sub

        ''' <summary>The hosted form.</summary>
        Public ReadOnly Property Form As Form
            Get
                Return _form
            End Get
        End Property
    End Class

    ''' <summary>The pages of a TabControl.</summary>
    Public Class TabPageCollection
        Private ReadOnly _owner As TabControl

        Friend Sub New(owner As TabControl)
            _owner = owner
        End Sub

        ''' <summary>Hosts the form in a new tab, shows it, selects the tab and returns it.</summary>
        Public Function Add(form As Form) As TabPage
            Dim page As New TabPage(form)
            form.TopLevel = False
            form.FormBorderStyle = FormBorderStyle.None
            form.Dock = DockStyle.Fill
            page.Controls.Add(form)
            _owner.Strip.TabPages.Add(page)
            AddHandler form.TextChanged, Sub(s, e) page.Text = form.Text
            AddHandler form.FormClosed, Sub(s, e) RemovePage(page)
            form.Show()
            _owner.Strip.SelectedTab = page
            Return page
        End Function

        ''' <summary>Brings the page to the front.</summary>
        Public Sub SetToTabPackShow(page As TabPage)
            If page IsNot Nothing AndAlso _owner.Strip.TabPages.Contains(page) Then
                _owner.Strip.SelectedTab = page
            End If
        End Sub

        ' The form has closed: its tab leaves, with the tab before it in front (Mono's strip would
        ' paint a selected index it no longer has). The page (and with it the form) is disposed
        ' once the close has finished.
        Private Sub RemovePage(page As TabPage)
            If Not _owner.Strip.TabPages.Contains(page) Then Return
            If _owner.Strip.SelectedTab Is page Then _owner.Strip.SelectedIndex = Math.Max(0, _owner.Strip.SelectedIndex - 1)
            _owner.Strip.TabPages.Remove(page)
            If _owner.IsHandleCreated Then
                _owner.BeginInvoke(New MethodInvoker(AddressOf page.Dispose))
            Else
                page.Dispose()
            End If
        End Sub
    End Class

End Namespace

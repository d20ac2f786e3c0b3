' Replacement for the Gui.Wizard library, which no registry here serves: a wizard control that
' shows its pages one at a time above Back / Next / Cancel buttons, and closes the form that holds
' it when the user finishes or cancels.
Namespace Gui.Wizard

    ''' <summary>
    ''' Empty in this stub. In the library, PageEventArgs carries the page to go to, and a
    ''' CloseFromNext or CloseFromBack handler can set it to jump elsewhere. Here handlers cannot
    ''' redirect, so ShowPage always moves exactly one page forward or back.
    ''' </summary>
    Public Class PageEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' CloseFromNext and CloseFromBack are raised before the wizard leaves the page, ShowFromNext
    ''' and ShowFromBack after it shows the page.
    ''' </summary>
    Public Class WizardPage
        Inherits Panel

        Private _isFinishPage As Boolean

        Public Event CloseFromNext(ByVal sender As Object, ByVal e As PageEventArgs)
        Public Event CloseFromBack(ByVal sender As Object, ByVal e As PageEventArgs)
        Public Event ShowFromNext As EventHandler
        Public Event ShowFromBack As EventHandler

        Public Property IsFinishPage() As Boolean
            Get
                Return _isFinishPage
            End Get
            Set(ByVal Value As Boolean)
                _isFinishPage = Value
            End Set
        End Property

        Friend Sub OnClose(ByVal forward As Boolean)
            If forward Then
                RaiseEvent CloseFromNext(Me, New PageEventArgs)
            Else
                RaiseEvent CloseFromBack(Me, New PageEventArgs)
            End If
        End Sub

        Friend Sub OnShow(ByVal forward As Boolean)
            If forward Then
                RaiseEvent ShowFromNext(Me, EventArgs.Empty)
            Else
                RaiseEvent ShowFromBack(Me, EventArgs.Empty)
            End If
        End Sub

    End Class

    ''' <summary>
    ''' The band at the top of a page with its title, description and image.
    ''' </summary>
    Public Class Header
        Inherits UserControl

        Private _title As String = ""
        Private _description As String = ""
        Private _image As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Title() As String
            Get
                Return _title
            End Get
            Set(ByVal Value As String)
                _title = Value
                Invalidate()
            End Set
        End Property

        Public Property Description() As String
            Get
                Return _description
            End Get
            Set(ByVal Value As String)
                _description = Value
                Invalidate()
            End Set
        End Property

        Public Property Image() As Image
            Get
                Return _image
            End Get
            Set(ByVal Value As Image)
                _image = Value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim textRight As Integer = Width - 8
            If _image IsNot Nothing Then
                e.Graphics.DrawImage(_image, Width - _image.Width - 8, (Height - _image.Height) \ 2)
                textRight -= _image.Width + 8
            End If
            Using titleFont As New Font(Font, FontStyle.Bold)
                e.Graphics.DrawString(_title, titleFont, Brushes.Black, 8, 6)
                e.Graphics.DrawString(_description, Font, Brushes.Black, _
                    RectangleF.FromLTRB(20, 8 + titleFont.Height, textRight, Height - 2))
            End Using
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Etched, Border3DSide.Bottom)
        End Sub

    End Class

    Public Class PageCollection
        Inherits CollectionBase

        Public Sub AddRange(ByVal pages As WizardPage())
            For Each page As WizardPage In pages
                List.Add(page)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As WizardPage
            Get
                Return CType(List(index), WizardPage)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Next on the last page, or on a page marked IsFinishPage, finishes: the page's CloseFromNext
    ''' is raised and the form closes with DialogResult.OK. Cancel closes it with
    ''' DialogResult.Cancel. The first page shows when the wizard loads.
    ''' </summary>
    Public Class Wizard
        Inherits UserControl

        Private ReadOnly _pages As New PageCollection
        Private _current As Integer = -1
        Private WithEvents buttonBar As New Panel
        Private WithEvents backButton As New Button
        Private WithEvents nextButton As New Button
        Private WithEvents cancelButton2 As New Button

        Public Sub New()
            buttonBar.Dock = DockStyle.Bottom
            buttonBar.Height = 48
            backButton.Text = "< 戻る"
            cancelButton2.Text = "キャンセル"
            For Each button As Button In New Button() {backButton, nextButton, cancelButton2}
                button.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                button.Size = New Size(80, 26)
            Next
            buttonBar.Controls.AddRange(New Control() {backButton, nextButton, cancelButton2})
            Controls.Add(buttonBar)
        End Sub

        Public ReadOnly Property Pages() As PageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Property NextEnabled() As Boolean
            Get
                Return nextButton.Enabled
            End Get
            Set(ByVal Value As Boolean)
                nextButton.Enabled = Value
            End Set
        End Property

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            ' The bar docks first, so the pages fill what is left above it.
            buttonBar.SendToBack()
            cancelButton2.Location = New Point(buttonBar.Width - 92, 12)
            nextButton.Location = New Point(buttonBar.Width - 180, 12)
            backButton.Location = New Point(buttonBar.Width - 264, 12)
            If _pages.Count > 0 Then ShowPage(0, True)
            MyBase.OnLoad(e)
        End Sub

        Private Sub ShowPage(ByVal index As Integer, ByVal forward As Boolean)
            _current = index
            For i As Integer = 0 To _pages.Count - 1
                _pages(i).Visible = (i = index)
            Next
            backButton.Enabled = index > 0
            If IsFinishing() Then nextButton.Text = "完了" Else nextButton.Text = "次へ >"
            _pages(index).OnShow(forward)
        End Sub

        Private Function IsFinishing() As Boolean
            Return _current = _pages.Count - 1 OrElse _pages(_current).IsFinishPage
        End Function

        Private Sub nextButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles nextButton.Click
            _pages(_current).OnClose(True)
            If IsFinishing() Then
                FindForm().DialogResult = DialogResult.OK
            Else
                ShowPage(_current + 1, True)
            End If
        End Sub

        Private Sub backButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles backButton.Click
            _pages(_current).OnClose(False)
            ShowPage(_current - 1, False)
        End Sub

        Private Sub cancelButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelButton2.Click
            FindForm().DialogResult = DialogResult.Cancel
        End Sub

    End Class

End Namespace

' Keeps an ordered list of wizard pages, hosts each page inside a parent control, and answers
' navigation questions for a wizard container. Pages enter through AddPage, which needs the
' Control property set first, docks the page to fill, hides it and links it back to this wizard.
' Next, previous and starting pages all follow insertion order, and CanFinish asks every page
' whether it is complete. Subclasses must supply PerformFinish; title, default image, container
' and visitor are plain stored properties.
Namespace Wizard
Public MustInherit Class Wizard

    Implements IWizard

    ''' <summary>
    ''' Insertion order is the navigation order used by every page lookup below.
    ''' </summary>
    Private pages As IList = New ArrayList()
    Private _needsProgressMonitor As Boolean = False
    Private forcePreviousAndNextButtons As Boolean = False
    Private _windowTitle As String = Nothing
    Private _control As Control
    Private _container As IWizardContainer
    Private _defaultPageImage As Image
    Private _wizardVisitor As WizardVisitor

    ''' <summary>
    ''' A Nothing page is silently ignored; otherwise the page is placed in the host control and
    ''' stays hidden until something shows it.
    ''' </summary>
    Public Overloads Sub AddPage(ByVal page As IWizardPage) Implements IWizard.AddPage
        If IsNothing(page) Then
            Return
        End If

        If TypeOf page Is Control Then
            CType(page, Control).Dock = DockStyle.Fill
        End If

        ' Relies on _control already being assigned through the Control property.
        _control.Controls.Add(CType(page, Control))
        pages.Add(page)
        ' Back-reference so the page can reach its owning wizard.
        page.Wizard = Me
        page.Visible = False
    End Sub

    Public Overridable Overloads Sub AddPages() Implements IWizard.AddPages

    End Sub


    ''' <summary>
    ''' Every page must report complete; with no pages the loop never runs and the result is True.
    ''' </summary>
    Public ReadOnly Property CanFinish() As Boolean Implements IWizard.CanFinish
        Get
            Dim i As Integer
            For i = 0 To pages.Count - 1
                If Not CType(pages(i), IWizardPage).IsPageComplete Then
                    Return False
                End If
            Next
            Return True
        End Get
    End Property

    Public Overloads Sub CreatePageControls() Implements IWizard.CreatePageControls
        Dim i As Integer
        For i = 0 To pages.Count - 1
        Next
    End Sub

    ''' <summary>
    ''' With pages A, B, C: B gives C, C (index 2 = Count-1) gives Nothing, and a page not in the
    ''' list (index -1) also gives Nothing.
    ''' </summary>
    Public Overloads Function GetNextPage(ByVal page As IWizardPage) As IWizardPage Implements IWizard.GetNextPage
        Dim index As Integer = pages.IndexOf(page)
        If index = pages.Count - 1 Or index = -1 Then
            Return Nothing
        End If
        Return CType(pages(index + 1), IWizardPage)
    End Function

    ''' <summary>
    ''' Returns the first page whose Name matches exactly under String.Equals, or Nothing when none
    ''' does.
    ''' </summary>
    Public Function GetPage(ByVal pageName As String) As IWizardPage Implements IWizard.GetPage
        Dim i As Integer
        For i = 0 To pages.Count - 1
            Dim page As IWizardPage = CType(pages(i), IWizardPage)
            If page.Name.Equals(pageName) Then
                Return page
            End If
        Next
        Return Nothing
    End Function

    Public Function GetPages() As IWizardPage() Implements IWizard.GetPages
        ' ArrayList.ToArray builds a new typed array, so changing the result does not change the
        ' wizard's page list.
        Return CType(CType(pages, ArrayList).ToArray(GetType(IWizardPage)), IWizardPage())
    End Function

    ''' <summary>
    ''' The first page (index 0) and an unknown page (index -1) both have no predecessor.
    ''' </summary>
    Public Function GetPreviousPage(ByVal page As IWizardPage) As IWizardPage Implements IWizard.GetPreviousPage
        Dim index As Integer = pages.IndexOf(page)
        If index = 0 Or index = -1 Then
            Return Nothing
        End If
        Return CType(pages(index - 1), IWizardPage)
    End Function

    Public Function GetStartingPage() As IWizardPage Implements IWizard.GetStartingPage
        If pages.Count = 0 Then
            Return Nothing
        Else
            Return CType(pages(0), IWizardPage)
        End If
    End Function

    ''' <summary>
    ''' With one page this is False unless the force flag is set; two or more pages always need the
    ''' buttons.
    ''' </summary>
    Public ReadOnly Property NeedsPreviousAndNextButtons() As Object Implements IWizard.NeedsPreviousAndNextButtons
        Get
            Return forcePreviousAndNextButtons Or pages.Count > 1
        End Get
    End Property

    Public ReadOnly Property NeedsProgressMonitor() As Boolean Implements IWizard.NeedsProgressMonitor
        Get
            Return _needsProgressMonitor
        End Get
    End Property


    Public ReadOnly Property PageCount() As Integer Implements IWizard.PageCount
        Get
            Return pages.Count
        End Get
    End Property


    Public MustOverride Function PerformFinish() As Boolean Implements IWizard.PerformFinish


    ''' <summary>
    ''' Cancelling is always accepted here.
    ''' </summary>
    Public Function PerformCancel() As Boolean Implements IWizard.PerformCancel
        Return True
    End Function

    Public Property WindowTitle() As String Implements IWizard.WindowTitle
        Get
            Return _windowTitle
        End Get
        Set(ByVal Value As String)
            _windowTitle = Value
        End Set
    End Property

    Public Property DefaultPageImage() As Image Implements IWizard.DefaultPageImage
        Get
            Return _defaultPageImage
        End Get
        Set(ByVal Value As Image)
            _defaultPageImage = Value
        End Set
    End Property

    Public Property Control() As Control Implements IWizard.Control
        Get
            Return _control
        End Get
        Set(ByVal Value As Control)
            _control = Value
        End Set
    End Property

    Public Property Container() As IWizardContainer Implements IWizard.Container
        Get
            Return _container
        End Get
        Set(ByVal Value As IWizardContainer)
            _container = Value
        End Set
    End Property

    Public Property WizardVisitor() As WizardVisitor Implements IWizard.WizardVisitor
        Get
            Return _wizardVisitor
        End Get
        Set(ByVal Value As WizardVisitor)
            _wizardVisitor = Value
        End Set
    End Property

End Class
End Namespace

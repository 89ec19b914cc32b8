' Stand-in for the framework's Windows Forms controls, which no registry serves: only the members that
' the program's forms set or handle. The controls are the plain Windows Forms ones; no theme is drawn.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports MicroFour.StrataFrame.Business

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class BusinessFieldDisplayInEditorAttribute
        Inherits Attribute
    End Class

    Public Enum ApplicationThemeName
        VisualStudio2008
    End Enum

    Public Enum LinkMenuItemRenderStyle
        Classic
    End Enum

    Public Class DefaultApplicationTheme
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Theme As ApplicationThemeName
        Public Property SynchronizingObject As ISynchronizeInvoke
    End Class

    Public Class StandardForm
        Inherits Form

        Public Property PrimaryBusinessObject As BusinessLayer

        Public Sub Add()
            PrimaryBusinessObject.Add()
        End Sub
    End Class

    Public Class ThemedToolStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
        End Sub
    End Class

    Public Class Label
        Inherits Global.System.Windows.Forms.Label

        Public Property IgnoreManageReadOnlyState As Boolean
        Public Property ParentContainer As ContainerControl
    End Class

    Public Class ThemedGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Event Load As EventHandler

        Public Property ParentContainer As ContainerControl

        Public Property Title As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            RaiseEvent Load(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Shows the BindingField of its business object's current row, and writes the typed text back
    ' when it loses focus. It adds no Binding of its own, so one set on the form stays the only one.
    Public Class Textbox
        Inherits Global.System.Windows.Forms.TextBox

        Private _businessObject As BusinessLayer

        Public Property BindingField As String
        Public Property BindingEditable As Boolean
        Public Property BusinessObjectEvaluated As Boolean

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                AddHandler value.Navigated, Sub(sender, e) If IsBound() Then Text = _businessObject.CurrentRow(BindingField).ToString()
            End Set
        End Property

        Private Function IsBound() As Boolean
            Return _businessObject IsNot Nothing AndAlso Not String.IsNullOrEmpty(BindingField) AndAlso _businessObject.CurrentRowIndex >= 0
        End Function

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If BindingEditable AndAlso IsBound() AndAlso _businessObject.CurrentRow(BindingField).ToString() <> Text Then
                _businessObject.CurrentRow(BindingField) = Text
            End If
        End Sub
    End Class

    Public Class PanelPageEventArgs
        Inherits EventArgs
    End Class

    Public Class PanelManagerPage
        Inherits Panel

        Public Event PageActivated(ByVal e As PanelPageEventArgs)

        Public Property PageDescription As String

        Friend Sub Activate()
            RaiseEvent PageActivated(New PanelPageEventArgs())
        End Sub
    End Class

    ' Shows one of its pages at a time: the first when the parent form loads, then the one asked for.
    Public Class PanelManager
        Inherits Panel
        Implements ISupportInitialize

        Private _parentContainer As ContainerControl
        Private _shownPage As PanelManagerPage

        Public ReadOnly Property PageCollection As New List(Of PanelManagerPage)
        Public Property ShowPageNumbersInDesigner As Boolean

        Public Property ParentContainer As ContainerControl
            Get
                Return _parentContainer
            End Get
            Set(ByVal value As ContainerControl)
                _parentContainer = value
                AddHandler DirectCast(value, Form).Load, Sub(sender, e) ShowPage(PageCollection(0).Name)
            End Set
        End Property

        Friend Sub ShowPage(ByVal pageName As String)
            Dim page As PanelManagerPage = PageCollection.Find(Function(p) p.Name = pageName)
            If page Is _shownPage Then Return
            _shownPage = page
            For Each p As PanelManagerPage In PageCollection
                p.Visible = p Is page
            Next
            page.Activate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ThemedLinkMenuItem
        Public Property Key As String
        Public Property Title As String
        Public Property PanelManagerPageName As String
    End Class

    ' One plain button an item, each showing its page in the linked panel manager.
    Public Class ThemedLinkMenu
        Inherits FlowLayoutPanel

        Public ReadOnly Property ItemCollection As New List(Of ThemedLinkMenuItem)
        Public Property ItemRenderStyle As LinkMenuItemRenderStyle
        Public Property LinkedPanelManager As PanelManager
        Public Property SubItemBackgroundGradientEnd As Color

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            FlowDirection = FlowDirection.TopDown
            For Each item As ThemedLinkMenuItem In ItemCollection
                Dim entry As New Button With {.Text = item.Title, .Width = Width - 8}
                AddHandler entry.Click, Sub(sender, e) LinkedPanelManager.ShowPage(item.PanelManagerPageName)
                Controls.Add(entry)
            Next
        End Sub
    End Class

End Namespace

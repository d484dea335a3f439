' Stand-in for the UI toolkit ComponentFactory.Krypton.Toolkit, written from how this program
' (src/) calls it. This file: the two components, KryptonManager (the global palette mode, applied
' to every toolkit form) and KryptonCheckSet (keeps a group of KryptonCheckButtons exclusive).
Option Strict On
Option Explicit On

Imports System.Collections.ObjectModel

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>Holds the palette mode of the whole program. Setting GlobalPaletteMode recolours
    ''' every toolkit form that exists; forms built or loaded later take the mode too.</summary>
    Public Class KryptonManager
        Inherits Component

        Private Shared _mode As PaletteModeManager = PaletteModeManager.Office2010Blue
        Private Shared ReadOnly _forms As New List(Of WeakReference)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _mode
            End Get
            Set(value As PaletteModeManager)
                _mode = value
                For Each f As KryptonForm In LiveForms()
                    ApplyTree(f)
                Next
            End Set
        End Property

        Friend Shared ReadOnly Property CurrentMode As PaletteModeManager
            Get
                Return _mode
            End Get
        End Property

        Friend Shared Sub RegisterForm(f As KryptonForm)
            SyncLock _forms
                _forms.Add(New WeakReference(f))
            End SyncLock
        End Sub

        Friend Shared Sub UnregisterForm(f As KryptonForm)
            SyncLock _forms
                _forms.RemoveAll(Function(w) w.Target Is Nothing OrElse w.Target Is f)
            End SyncLock
        End Sub

        Private Shared Function LiveForms() As List(Of KryptonForm)
            Dim result As New List(Of KryptonForm)
            SyncLock _forms
                _forms.RemoveAll(Function(w) w.Target Is Nothing)
                For Each w As WeakReference In _forms
                    Dim f As KryptonForm = TryCast(w.Target, KryptonForm)
                    If f IsNot Nothing AndAlso Not f.IsDisposed Then result.Add(f)
                Next
            End SyncLock
            Return result
        End Function

        ''' <summary>Applies the current palette to a control and everything inside it.</summary>
        Friend Shared Sub ApplyTree(c As Control)
            Dim user As IKryptonPaletteUser = TryCast(c, IKryptonPaletteUser)
            If user IsNot Nothing Then user.ApplyPalette()
            For Each child As Control In c.Controls
                ApplyTree(child)
            Next
            c.Invalidate(True)
        End Sub
    End Class

    ''' <summary>The buttons of a KryptonCheckSet.</summary>
    Public Class KryptonCheckButtonCollection
        Inherits Collection(Of KryptonCheckButton)

        Private ReadOnly _owner As KryptonCheckSet

        Friend Sub New(owner As KryptonCheckSet)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As KryptonCheckButton)
            If Contains(item) Then Return
            MyBase.InsertItem(index, item)
            _owner.Attach(item)
        End Sub
    End Class

    ''' <summary>Keeps its check buttons mutually exclusive: checking one unchecks the others, and
    ''' the checked one cannot be unchecked (neither by clicking it nor by setting Checked = False).
    ''' CheckedButton always changes before any button raises CheckedChanged, so a CheckedChanged
    ''' handler of any button of the set reads the new CheckedButton.</summary>
    Public Class KryptonCheckSet
        Inherits Component
        Implements ISupportInitialize

        Private _checked As KryptonCheckButton
        Private _updating As Boolean   ' the set itself is (un)checking buttons
        Private _reverting As Boolean  ' putting back the check of the checked button
        Private _pending As Boolean    ' CheckedButtonChanged still to raise

        Public Event CheckedButtonChanged As EventHandler

        Public Sub New()
            CheckButtons = New KryptonCheckButtonCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property CheckButtons As KryptonCheckButtonCollection

        Public Property CheckedButton As KryptonCheckButton
            Get
                Return _checked
            End Get
            Set(value As KryptonCheckButton)
                If value Is _checked AndAlso (value Is Nothing OrElse value.Checked) Then Return
                If value IsNot Nothing AndAlso Not CheckButtons.Contains(value) Then CheckButtons.Add(value)
                MoveTo(value)
                RaisePending()
            End Set
        End Property

        Protected Overridable Sub OnCheckedButtonChanged(e As EventArgs)
            RaiseEvent CheckedButtonChanged(Me, e)
        End Sub

        Friend Sub Attach(b As KryptonCheckButton)
            b.CheckSetOwner = Me
            If b.Checked AndAlso b IsNot _checked Then
                MoveTo(b)
                RaisePending()
            End If
        End Sub

        ''' <summary>Makes btn the checked button as the toolkit does: the others are unchecked
        ''' first (CheckedButton is still the old one while they raise CheckedChanged), then
        ''' CheckedButton is set, then btn is checked.</summary>
        Private Sub MoveTo(btn As KryptonCheckButton)
            Dim wasUpdating As Boolean = _updating
            _updating = True
            Try
                For Each b As KryptonCheckButton In New List(Of KryptonCheckButton)(CheckButtons)
                    If b IsNot btn AndAlso b.Checked Then b.Checked = False
                Next
                If btn IsNot _checked Then
                    _checked = btn
                    _pending = True
                End If
                If btn IsNot Nothing AndAlso Not btn.Checked Then btn.Checked = True
            Finally
                _updating = wasUpdating
            End Try
        End Sub

        Private Sub RaisePending()
            If _pending AndAlso Not _updating Then
                _pending = False
                OnCheckedButtonChanged(EventArgs.Empty)
            End If
        End Sub

        ''' <summary>Called by a button of the set when its Checked has just changed, before it raises
        ''' CheckedChanged. Returns False when the change is refused and must not be announced.</summary>
        Friend Function ButtonCheckedChanging(btn As KryptonCheckButton) As Boolean
            If _reverting Then Return False
            If _updating Then Return True
            ' A newly checked button raises its own CheckedChanged first; the set follows in
            ' ButtonCheckedDone, as the toolkit's set handler comes after the form's handlers.
            If btn.Checked Then Return True
            If btn Is _checked Then
                ' The checked button of the set stays checked.
                _reverting = True
                Try
                    btn.Checked = True
                Finally
                    _reverting = False
                End Try
                Return False
            End If
            Return True
        End Function

        ''' <summary>Called by a button of the set after it raised CheckedChanged.</summary>
        Friend Sub ButtonCheckedDone(btn As KryptonCheckButton)
            If _reverting Then Return
            If Not _updating AndAlso btn.Checked AndAlso btn IsNot _checked Then MoveTo(btn)
            RaisePending()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each b As KryptonCheckButton In CheckButtons
                    If b.CheckSetOwner Is Me Then b.CheckSetOwner = Nothing
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

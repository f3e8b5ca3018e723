' Hosts a NumericUpDown as a ToolStrip item and passes its value and text alignment straight
' through to the inner control. The base host calls the subscribe and unsubscribe overrides when
' it attaches and releases the control, and these add and remove the same two handlers in pairs.
' The handlers raise ValueChanged and Enter again with the tool strip item as sender, so listeners
' only deal with this wrapper.
Option Strict On
Imports System.ComponentModel
Imports System.Windows.Forms.Design
Imports System.Drawing.Design

Public Class ToolStripNumericUpDown
    Inherits ToolStripControlHost

    Public Sub New()
        MyBase.New(New System.Windows.Forms.NumericUpDown)
    End Sub

    Public ReadOnly Property NumericUpDown() As System.Windows.Forms.NumericUpDown
        Get
            ' The cast holds because the constructor gives the base class a NumericUpDown.
            Return CType(Me.Control, System.Windows.Forms.NumericUpDown)
        End Get
    End Property

    Public Property Value() As Decimal
        Get
            Return Me.NumericUpDown.Value
        End Get
        Set(ByVal value As Decimal)
            ' The inner control throws an exception for a value outside its Minimum to Maximum
            ' range instead of clamping it.
            Me.NumericUpDown.Value = value
        End Set
    End Property

    Public Property OnTextAlign() As System.Windows.Forms.HorizontalAlignment
        Get
            Return Me.NumericUpDown.TextAlign
        End Get
        Set(ByVal TextAlign As System.Windows.Forms.HorizontalAlignment)
            Me.NumericUpDown.TextAlign = TextAlign
        End Set
    End Property

    Protected Overrides Sub OnSubscribeControlEvents( _
     ByVal control As Control)
        MyBase.OnSubscribeControlEvents(control)
        Dim c As System.Windows.Forms.NumericUpDown = _
         DirectCast(control, System.Windows.Forms.NumericUpDown)
        AddHandler c.ValueChanged, AddressOf _
         NumericUpDown_OnValueChanged
        AddHandler NumericUpDown.Enter, AddressOf NumericUpDown_OnEnter
    End Sub
    Protected Overrides Sub OnUnsubscribeControlEvents( _
     ByVal control As Control)
        MyBase.OnUnsubscribeControlEvents(control)

        Dim c As System.Windows.Forms.NumericUpDown = _
         DirectCast(control, System.Windows.Forms.NumericUpDown)
        RemoveHandler c.ValueChanged, AddressOf _
         NumericUpDown_OnValueChanged
        RemoveHandler NumericUpDown.Enter, AddressOf NumericUpDown_OnEnter
    End Sub
    Public Event ValueChanged As EventHandler
    ''' <summary>
    ''' Passing Me instead of the inner sender lets handlers treat the event as coming from the tool
    ''' strip item.
    ''' </summary>
    Private Sub NumericUpDown_OnValueChanged( _
     ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ValueChanged(Me, e)
    End Sub
    Public Event Enter As EventHandler
    Private Sub NumericUpDown_OnEnter( _
     ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Enter(Me, e)
    End Sub

    ''' <summary>
    ''' Selects length characters of the spin box's text, starting at the zero-based position start.
    ''' </summary>
    Public Sub OnSelect(ByVal start As Integer, ByVal length As Integer)
        NumericUpDown.Select(start, length)
    End Sub
End Class

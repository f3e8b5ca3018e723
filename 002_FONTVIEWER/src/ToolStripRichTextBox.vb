' Hosts a RichTextBox as a ToolStrip item, with Text and ImeMode reading and writing the inner
' control directly. When the base host attaches and releases the control, the subscribe and
' unsubscribe overrides add and remove matching TextChanged and Enter handlers. Each handler
' raises its event again with the wrapper as sender.
Option Strict On
Imports System.ComponentModel
Imports System.Windows.Forms.Design
Imports System.Drawing.Design

Public Class ToolStripRichTextBox
    Inherits ToolStripControlHost

    Public Sub New()
        MyBase.New(New System.Windows.Forms.RichTextBox)
    End Sub

    Public ReadOnly Property RichTextBox() As System.Windows.Forms.RichTextBox
        Get
            ' The cast holds because the constructor gives the base class a RichTextBox.
            Return CType(Me.Control, System.Windows.Forms.RichTextBox)
        End Get
    End Property

    Public Property Text() As String
        Get
            Return Me.RichTextBox.Text
        End Get
        Set(ByVal Text As String)
            ' This writes to the inner box, so TextChanged reaches listeners through the relay
            ' below.
            Me.RichTextBox.Text = Text
        End Set
    End Property

    Public Property OnImeMode() As System.Windows.Forms.ImeMode
        Get
            Return Me.RichTextBox.ImeMode
        End Get
        Set(ByVal imeMode As System.Windows.Forms.ImeMode)
            Me.RichTextBox.ImeMode = imeMode
        End Set
    End Property

    Protected Overrides Sub OnSubscribeControlEvents( _
     ByVal control As Control)
        MyBase.OnSubscribeControlEvents(control)
        AddHandler RichTextBox.TextChanged, AddressOf _
         RichTextBox_OnTextChanged
        AddHandler RichTextBox.Enter, AddressOf RichTextBox_OnEnter
    End Sub
    Protected Overrides Sub OnUnsubscribeControlEvents( _
     ByVal control As Control)
        MyBase.OnUnsubscribeControlEvents(control)
        ' Removing the same handlers added on subscribe stops a released control from raising
        ' events on this item.
        RemoveHandler RichTextBox.TextChanged, AddressOf _
         RichTextBox_OnTextChanged
        RemoveHandler RichTextBox.Enter, AddressOf RichTextBox_OnEnter
    End Sub
    Public Event TextChanged As EventHandler
    Private Sub RichTextBox_OnTextChanged( _
     ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TextChanged(Me, e)
    End Sub
    Public Event Enter As EventHandler
    Private Sub RichTextBox_OnEnter( _
     ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Enter(Me, e)
    End Sub

    ''' <summary>
    ''' Selects length characters in the box's text, starting at the zero-based position start.
    ''' </summary>
    Public Sub OnSelect(ByVal start As Integer, ByVal length As Integer)
        RichTextBox.Select(start, length)
    End Sub
End Class

' Stand-in for Softgroup .NET Resize (NetResize and its License settings). NetResize keeps the
' controls of its ParentControl in proportion: at the parent's first layout it records each
' control's bounds as fractions of its own parent's client area, and on every resize of
' ParentControl it sets them again from those fractions.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Softgroup.NetResize

    Public NotInheritable Class License
        Public Shared Property LicenseName As String
        Public Shared Property LicenseUser As String
        Public Shared Property LicenseKey As String
    End Class

    Public Class NetResize
        Inherits Component

        Private _parent As Control
        Private ReadOnly _fractions As New Dictionary(Of Control, RectangleF)
        Private ReadOnly _order As New List(Of Control)
        Private _recorded As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The form or container whose controls are kept in proportion.</summary>
        Public Property ParentControl As Control
            Get
                Return _parent
            End Get
            Set(value As Control)
                If _parent IsNot Nothing Then
                    RemoveHandler _parent.Layout, AddressOf OnParentLayout
                    RemoveHandler _parent.Resize, AddressOf OnParentResize
                End If
                _parent = value
                _fractions.Clear()
                _order.Clear()
                _recorded = False
                If _parent IsNot Nothing Then
                    AddHandler _parent.Layout, AddressOf OnParentLayout
                    AddHandler _parent.Resize, AddressOf OnParentResize
                End If
            End Set
        End Property

        Private Sub OnParentLayout(sender As Object, e As LayoutEventArgs)
            If _recorded OrElse _parent.ClientSize.Width = 0 OrElse _parent.ClientSize.Height = 0 Then Return
            Record(_parent)
            _recorded = True
        End Sub

        ' Parents come before their children, so a container is sized before its controls.
        Private Sub Record(container As Control)
            Dim area As Size = container.ClientSize
            For Each c As Control In container.Controls
                If c.Dock = DockStyle.None AndAlso area.Width > 0 AndAlso area.Height > 0 Then
                    _fractions(c) = New RectangleF(CSng(c.Left / area.Width), CSng(c.Top / area.Height), CSng(c.Width / area.Width), CSng(c.Height / area.Height))
                    _order.Add(c)
                End If
                Record(c)
            Next
        End Sub

        Private Sub OnParentResize(sender As Object, e As EventArgs)
            If Not _recorded OrElse _parent.ClientSize.Width = 0 OrElse _parent.ClientSize.Height = 0 Then Return
            For Each c As Control In _order
                If c.Parent Is Nothing Then Continue For
                Dim area As Size = c.Parent.ClientSize
                Dim f As RectangleF = _fractions(c)
                c.SetBounds(CInt(f.X * area.Width), CInt(f.Y * area.Height), CInt(f.Width * area.Width), CInt(f.Height * area.Height))
            Next
        End Sub

    End Class

End Namespace

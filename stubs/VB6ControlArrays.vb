' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (a Windows-only
' library that is not on this machine): only the members the program calls.
Imports System.ComponentModel

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Controls grouped by index. Every member's MouseDown, MouseUp, MouseDoubleClick and
    ''' CheckedChanged events are raised by the array with that member as sender.
    ''' </summary>
    Public MustInherit Class BaseControlArray(Of T As {Control, New})
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly members As New SortedDictionary(Of Short, T)

        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event MouseDoubleClick As MouseEventHandler
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return members(index)
            End Get
        End Property

        Public Sub SetIndex(ByVal ctl As T, ByVal index As Short)
            members(index) = ctl
            AddHandler ctl.MouseDown, Sub(s, e) RaiseEvent MouseDown(s, e)
            AddHandler ctl.MouseUp, Sub(s, e) RaiseEvent MouseUp(s, e)
            AddHandler ctl.MouseDoubleClick, Sub(s, e) RaiseEvent MouseDoubleClick(s, e)
            Dim rb As RadioButton = TryCast(ctl, RadioButton)
            If rb IsNot Nothing Then AddHandler rb.CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
        End Sub

        Public Function GetIndex(ByVal ctl As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In members
                If pair.Value Is ctl Then Return pair.Key
            Next
            Throw New ArgumentException("Control is not a member of this array")
        End Function

        ''' <summary>
        ''' Makes a new member on the same parent with index 0's place, size, font and colours.
        ''' </summary>
        Public Sub Load(ByVal index As Short)
            Dim first As T = members(0)
            Dim ctl As New T()
            ctl.Bounds = first.Bounds
            ctl.Font = first.Font
            ctl.ForeColor = first.ForeColor
            ctl.BackColor = first.BackColor
            ctl.Visible = False
            first.Parent.Controls.Add(ctl)
            SetIndex(ctl, index)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace

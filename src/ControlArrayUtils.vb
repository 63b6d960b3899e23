''' <summary>
''' Builds an array from a form's top-level controls whose names are a shared prefix, an optional
''' separator and a number, so they can be indexed like a control array. getControlArray scans once
''' for the highest number, then calls getControlFromName for each number from zero up; IsInteger
''' rejects suffixes that are not all digits.
''' </summary>
Public Class ControlArrayUtils
    Public Shared Function getControlArray(ByVal frm As Form, ByVal controlName As String, Optional ByVal separator As String = "") As Array
        Dim ctlCollection As System.Collections.IEnumerator
        Dim ctlArrayList As New ArrayList
        Dim ctlType As Type = Nothing

        Dim ctlControl As Control
        Dim i As Short
        Dim index As Short = -1
        Dim pos As Short
        Dim strIndex As String
        Dim ctl As Control

        'First detect de size of the array

        ctlCollection = frm.Controls.GetEnumerator

        Do While ctlCollection.MoveNext
            ctlControl = CType(ctlCollection.Current, Control)
            ' The prefix match ignores case, and pos 0 means the name starts with prefix plus
            ' separator.
            pos = ctlControl.Name.ToLower.IndexOf(controlName.ToLower & separator)
            If pos = 0 Then
                ' For example, "txtName_12" with prefix "txtName" and separator "_" leaves "12".
                strIndex = ctlControl.Name.Substring(controlName.Length + separator.Length)
                If IsInteger(strIndex) Then
                    ' The highest suffix fixes the array length at index + 1; suffixes 0, 2 and 5
                    ' give six slots.
                    If Val(strIndex) > index Then index = Val(strIndex)
                End If
            End If
        Loop

        If index > -1 Then

            'Obtain the type of the controls

            For i = 0 To index
                ctl = getControlFromName(frm, controlName, i, separator)
                If Not ctl Is Nothing Then ctlType = ctl.GetType()
                ' Numbers with no control still add Nothing, so each slot's position equals its
                ' suffix.
                ctlArrayList.Add(ctl)
            Next
        End If
        ' The element type comes from the last control found, the one with the highest number;
        ' with none found the empty array is of Control.
        If ctlType Is Nothing Then ctlType = GetType(Control)
        Return ctlArrayList.ToArray(ctlType)
    End Function

    Private Shared Function getControlFromName(ByRef frm As Form, ByVal controlName As String, ByVal index As Short, ByVal separator As String) As Control
        ' The number is appended in plain decimal form, so "btn07" does not match "btn7".
        controlName = controlName & separator & index
        Dim ctlCollection As System.Collections.IEnumerator
        Dim ctl As Control
        'Buscamos el control.
        ctlCollection = frm.Controls.GetEnumerator

        Do While ctlCollection.MoveNext
            ctl = CType(ctlCollection.Current, Control)
            ' The comparison ignores case, and the first match wins.
            If String.Compare(ctl.Name, controlName, True) = 0 Then
                Return ctl
            End If
        Loop
        Return Nothing

    End Function

    Private Shared Function IsInteger(ByVal Value As String) As Boolean

        Dim Car As Char
        ' An empty suffix, where the name is exactly prefix plus separator, is rejected.
        If Value = "" Then
            IsInteger = False
        Else
            For Each Car In Value
                If Not Char.IsDigit(Car) Then
                    IsInteger = False
                    Exit Function
                End If
            Next
            IsInteger = True
        End If
    End Function

End Class

''' <summary>
''' A numeric up-down that can be empty: Value is DBNull while empty, a Decimal otherwise. Setting Nothing,
''' DBNull or an empty string empties it. ValueChanged is raised when the value is set, typed in or emptied.
''' </summary>
Public Class NullableNumericUpDown
    Inherits NumericUpDown

    Private m_IsValueSet As Boolean = False

    Public ReadOnly Property IsValueSet() As Boolean
        Get
            Return m_IsValueSet
        End Get
    End Property

    Public Shadows Property Value() As Object
        Get
            Return If(m_IsValueSet, CObj(MyBase.Value), DBNull.Value)
        End Get
        Set(value As Object)
            m_IsValueSet = value IsNot Nothing AndAlso value IsNot DBNull.Value AndAlso value.ToString() <> ""
            If m_IsValueSet AndAlso MyBase.Value <> CDec(value) Then
                MyBase.Value = CDec(value)
            Else
                OnValueChanged(EventArgs.Empty)
            End If
            UpdateEditText()
        End Set
    End Property

    ''' <summary>Takes what the user typed: an empty text empties the control, a number sets it.</summary>
    Private Sub TakeUserEdit()
        UserEdit = False
        Dim typed As Decimal
        If Decimal.TryParse(Text, typed) Then
            Value = Math.Min(Math.Max(typed, Minimum), Maximum)
        ElseIf Text.Trim() = "" Then
            Value = DBNull.Value
        Else
            ' Not a number: the last value shows again.
            Value = Value
        End If
    End Sub

    Protected Overrides Sub ValidateEditText()
        If UserEdit Then
            TakeUserEdit()
        Else
            MyBase.ValidateEditText()
        End If
    End Sub

    Protected Overrides Sub UpdateEditText()
        If UserEdit Then
            TakeUserEdit()
        ElseIf m_IsValueSet Then
            MyBase.UpdateEditText()
        ElseIf Text <> "" Then
            ChangingText = True
            Text = ""
        End If
        ' The text is the program's, not the user's; the flag stays set where the text did not change.
        ChangingText = False
    End Sub

    Public Overrides Sub UpButton()
        m_IsValueSet = True
        MyBase.UpButton()
    End Sub

    Public Overrides Sub DownButton()
        m_IsValueSet = True
        MyBase.DownButton()
    End Sub
End Class

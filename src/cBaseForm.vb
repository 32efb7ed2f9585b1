''' <summary>
''' Resets a form's input controls to empty values, walking its controls and recursing into each
''' panel so that nested inputs are cleared too.
''' </summary>
Public Class cBaseForm
    Inherits System.Windows.Forms.Form

    Friend Sub ClearControls(ByVal container) ' Overload form or panel to clear. Calls NewLateBinding to enable UserControls to be sent 
        For Each crl As Control In container.Controls
            If TypeOf crl Is TextBox Then
                CType(crl, TextBox).Text = ""
            ElseIf TypeOf crl Is ComboBox Then
                ' Deselecting alone can leave typed text in an editable combo box, so Text is
                ' cleared as well.
                CType(crl, ComboBox).SelectedIndex = -1
                CType(crl, ComboBox).Text = ""
            ElseIf TypeOf crl Is Panel Then
                ' Only Panel children are recursed into; children of other container types are
                ' left unchanged.
                ClearControls(CType(crl, Panel))
            ElseIf TypeOf crl Is NumericUpDown Then
                CType(crl, NumericUpDown).Value = 0
            End If
        Next
    End Sub
    Friend Sub ClearControls()
        ClearControls(Me)
    End Sub
End Class

Imports Klik.Windows.Forms.v1.EntryLib

''' <summary>
''' Colours every control of one kind on a form, its nested controls included, from the theme
''' colour.
''' </summary>
Public Module formFunctions

    ''' <summary>
    ''' Each child is checked and then recursed into, so text boxes inside panels and tab pages are
    ''' reached too; the control passed in is never styled itself, only its descendants. The
    ''' background is a very light tint of the theme colour.
    ''' </summary>
    Public Sub SetTextBoxStyles(ByVal form As Control, ByVal color As Color)
        For Each c As Control In form.Controls
            If TypeOf c Is TextBox Then
                CType(c, TextBox).BorderStyle = BorderStyle.FixedSingle
                c.BackColor = ControlPaint.LightLight(color)
            End If
            SetTextBoxStyles(c, color)
        Next
    End Sub

    Public Sub setListBoxColors(ByVal form As Control, ByVal color As Color)
        For Each c As Control In form.Controls
            ' List boxes get dark theme-coloured items on white with dim grey descriptions;
            ' Invalidate makes each one repaint with the new colours.
            If TypeOf c Is ELListBox Then
                CType(c, ELListBox).ItemForeColor = ControlPaint.Dark(color)
                CType(c, ELListBox).DescriptionForeColor = Drawing.Color.DimGray
                c.BackColor = Drawing.Color.White
                c.Invalidate()
            End If
            setListBoxColors(c, color)
        Next
    End Sub

    Public Sub setRichLabelColors(ByVal form As Control, ByVal color As Color)
        For Each c As Control In form.Controls
            ' Rich labels get the same dark theme-coloured text on white as the list boxes, at any
            ' depth of nesting.
            If TypeOf c Is ELRichLabel Then
                c.ForeColor = ControlPaint.Dark(color)
                c.BackColor = Drawing.Color.White
            End If
            setRichLabelColors(c, color)
        Next
    End Sub

End Module

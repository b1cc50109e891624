' Supplies the form's nested helper class τ: shared one-line routines that each take a control
' typed as Object, cast it with DirectCast to the Windows Forms type that declares one property,
' and assign the given value, plus a few functions that return a named color or build an opaque
' color from red, green and blue. No member keeps any state, so calls are independent and may run
' in any order, except where the Windows Forms properties themselves interact, such as a Label's
' AutoSize replacing a Size given to it. Many routines differ only in their numeric suffix and
' perform the same assignment, so they are interchangeable. A control of the wrong type makes
' DirectCast throw InvalidCastException, and Nothing as the control makes the property access
' throw NullReferenceException, in both cases before anything is assigned.
Partial Class frm横越流式_詳細入力
    Inherits System.Windows.Forms.Form

    Partial Friend Class τ

        ''' <summary>
        ''' Places the control in the tab order among the children of its parent; Windows Forms
        ''' rejects a negative value with ArgumentOutOfRangeException, so zero is the lowest index
        ''' that can be given.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex41(ByVal control As Object, ByVal value As Integer)
            ' DirectCast converts nothing and only checks the reference, so the object must
            ' already be a Control or a subclass; anything else throws InvalidCastException and
            ' the control is left unchanged.
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Only a TextBox or a class derived from it passes the cast; a RichTextBox shares the
        ''' TextBoxBase parent but not TextBox, so it would fail. HorizontalAlignment has no
        ''' vertical part, unlike the ContentAlignment used for labels and buttons.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign7(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        ''' <summary>
        ''' While AutoSize is True a Label recomputes its own size from its text and font, so a Size
        ''' assigned to the same label is replaced; with False the label keeps whatever Size it is
        ''' given. LinkLabel derives from Label and also passes the cast.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize30(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        ''' <summary>
        ''' Location is measured in pixels from the upper-left corner of the parent's client area,
        ''' so Point(12, 30) puts the control 12 pixels to the right of and 30 pixels below that
        ''' corner.
        ''' </summary>
        Friend Shared Sub SetControlLocation50(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        ''' <summary>
        ''' Name is the key used by Controls.Find and by the string indexer of the parent's Controls
        ''' collection; nothing here enforces uniqueness, so two controls may share a name and the
        ''' indexer then returns only the first match.
        ''' </summary>
        Friend Shared Sub SetControlName50(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        ''' <summary>
        ''' Width comes first, then height, in pixels; the control may adjust the value to its
        ''' MinimumSize, MaximumSize or, for auto-sizing controls, its content, so reading Size back
        ''' can differ from what was passed.
        ''' </summary>
        Friend Shared Sub SetControlSize41(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' Performs the same assignment as SetControlTabIndex41; only the suffix differs, so either
        ''' can be used for any Control.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex240(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Sets the caption of a Label; for an auto-sizing label the new text also changes its
        ''' width and height, so a longer caption can push into neighbouring controls.
        ''' </summary>
        Friend Shared Sub SetLabelText31(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Returns Color.Transparent, whose alpha is 0. Windows Forms accepts it as a BackColor
        ''' only on controls whose style supports transparent back colors, which ButtonBase does,
        ''' and throws ArgumentException on the others.
        ''' </summary>
        Friend Shared Function GetTransparentColor7() As System.Drawing.Color
            GetTransparentColor7 = System.Drawing.Color.Transparent
        End Function
        ''' <summary>
        ''' The cast is to ButtonBase, so Button, CheckBox and RadioButton all qualify. While
        ''' UseVisualStyleBackColor is True and visual styles are active, the background is painted
        ''' by the visual style, so the color given here may not show.
        ''' </summary>
        Friend Shared Sub SetButtonBaseBackColor3(ByVal control As Object, ByVal value As System.Drawing.Color)
            DirectCast(control, System.Windows.Forms.ButtonBase).BackColor = value
        End Sub
        ''' <summary>
        ''' Same assignment as SetControlLocation50; no earlier position is remembered, so calling
        ''' it again simply moves the control.
        ''' </summary>
        Friend Shared Sub SetControlLocation241(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        ''' <summary>
        ''' Name is separate from Text, so renaming a control changes only how code finds it, not
        ''' what the user sees.
        ''' </summary>
        Friend Shared Sub SetControlName248(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        ''' <summary>
        ''' A control that is docked, or anchored to opposite edges, gets its size recomputed at the
        ''' parent's next layout pass, so a Size set here may not last.
        ''' </summary>
        Friend Shared Sub SetControlSize241(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' TabIndex orders a control only among siblings of the same parent; a control inside a
        ''' panel is ranked among that panel's children, and the panel's own index places the whole
        ''' group.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex314(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' An ampersand in the caption marks the next letter as a mnemonic, so "&amp;OK" shows OK
        ''' with an underlined O and Alt+O activates the button; "&amp;&amp;" is needed to display a
        ''' literal ampersand.
        ''' </summary>
        Friend Shared Sub SetButtonBaseText6(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.ButtonBase).Text = value
        End Sub
        ''' <summary>
        ''' True hands background painting to the system visual style; False makes the button paint
        ''' its BackColor, which is why this flag and the back color setters are used together.
        ''' </summary>
        Friend Shared Sub SetButtonBaseUseVisualStyleBackColor6(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' AutoSizeMode matters only while the button's AutoSize is True: GrowAndShrink fits the
        ''' button exactly to its content, while GrowOnly lets it grow beyond its Size but never
        ''' shrink below it.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSizeMode5(ByVal control As Object, ByVal value As System.Windows.Forms.AutoSizeMode)
            DirectCast(control, System.Windows.Forms.Button).AutoSizeMode = value
        End Sub
        ''' <summary>
        ''' Returns the named color WhiteSmoke; Color.Equals also compares the name state, so it is
        ''' unequal to an unnamed color built by FromArgb from the same components even though both
        ''' draw identically.
        ''' </summary>
        Friend Shared Function GetWhiteSmokeColor4() As System.Drawing.Color
            GetWhiteSmokeColor4 = System.Drawing.Color.WhiteSmoke
        End Function
        ''' <summary>
        ''' Identical to SetButtonBaseBackColor3; any ButtonBase subclass is accepted.
        ''' </summary>
        Friend Shared Sub SetButtonBaseBackColor22(ByVal control As Object, ByVal value As System.Drawing.Color)
            DirectCast(control, System.Windows.Forms.ButtonBase).BackColor = value
        End Sub
        ''' <summary>
        ''' The value is typed as Object, so it is converted to Font at run time; a Font passes and
        ''' any other type throws InvalidCastException. Setting a font explicitly stops this control
        ''' inheriting its parent's font, and its own children then inherit this one.
        ''' </summary>
        Friend Shared Sub SetControlFont20(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        ''' <summary>
        ''' The Object is converted to Image at run time; the image is drawn together with Text,
        ''' each placed by its own alignment.
        ''' </summary>
        Friend Shared Sub SetButtonBaseImage3(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.ButtonBase).Image = value
        End Sub
        ''' <summary>
        ''' ImageAlign uses the nine ContentAlignment positions; with the default TextImageRelation
        ''' of Overlay, image and text given the same alignment are drawn on top of each other, so
        ''' MiddleLeft for the image and MiddleRight for the text keeps them apart.
        ''' </summary>
        Friend Shared Sub SetButtonBaseImageAlign3(ByVal control As Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, System.Windows.Forms.ButtonBase).ImageAlign = value
        End Sub
        ''' <summary>
        ''' Same assignment as the other location setters; the point is relative to whichever parent
        ''' holds the control at the time of the call.
        ''' </summary>
        Friend Shared Sub SetControlLocation314(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName315(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        ''' <summary>
        ''' Same size assignment as the other Control size setters, subject to the same layout
        ''' adjustments.
        ''' </summary>
        Friend Shared Sub SetControlSize316(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' Same tab-order assignment; a negative value is rejected by Windows Forms as in
        ''' SetControlTabIndex41.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex413(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' For a CheckBox or RadioButton this is the caption beside the box, and for a Button the
        ''' label on its face; the ampersand mnemonic rule applies to all of them.
        ''' </summary>
        Friend Shared Sub SetButtonBaseText24(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.ButtonBase).Text = value
        End Sub
        ''' <summary>
        ''' ButtonBase TextAlign takes a ContentAlignment, so it sets both the horizontal and the
        ''' vertical position; MiddleCenter puts the text in the middle of the button.
        ''' </summary>
        Friend Shared Sub SetButtonBaseTextAlign3(ByVal control As Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, System.Windows.Forms.ButtonBase).TextAlign = value
        End Sub
        ''' <summary>
        ''' Same as SetButtonBaseUseVisualStyleBackColor6.
        ''' </summary>
        Friend Shared Sub SetButtonBaseUseVisualStyleBackColor24(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' Label AutoSize again; because the label resizes itself while this is True, a caller who
        ''' wants a fixed box must set it False before giving a Size.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize214(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation413(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName413(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize413(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' Same tab-order assignment as the other TabIndex setters.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex513(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption; with AutoSize off, text longer than the label's width is wrapped or
        ''' clipped at the label's bounds rather than enlarging it.
        ''' </summary>
        Friend Shared Sub SetLabelText219(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize311(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        ''' <summary>
        ''' Returns Color.Red, a named color with components A 255, R 255, G 0, B 0.
        ''' </summary>
        Friend Shared Function GetRedColor5() As System.Drawing.Color
            GetRedColor5 = System.Drawing.Color.Red
        End Function
        ''' <summary>
        ''' ForeColor that is not set explicitly is inherited from the parent; assigning it here
        ''' fixes the text color for this control and for any of its children that do not set their
        ''' own.
        ''' </summary>
        Friend Shared Sub SetControlForeColor10(ByVal control As Object, ByVal value As System.Drawing.Color)
            DirectCast(control, System.Windows.Forms.Control).ForeColor = value
        End Sub
        Friend Shared Sub SetControlLocation513(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName513(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize513(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex613(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText314(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Simple keeps the list always open, DropDown allows typing as well as choosing, and
        ''' DropDownList limits the user to the listed items; a value outside ComboBoxStyle throws
        ''' InvalidEnumArgumentException.
        ''' </summary>
        Friend Shared Sub SetComboBoxDropDownStyle3(ByVal control As Object, ByVal value As System.Windows.Forms.ComboBoxStyle)
            DirectCast(control, System.Windows.Forms.ComboBox).DropDownStyle = value
        End Sub
        ''' <summary>
        ''' ListControl is the shared base of ComboBox, ListBox and CheckedListBox; with
        ''' FormattingEnabled True each item's displayed text passes through the Format event and
        ''' FormatString, so it can differ from the item's ToString.
        ''' </summary>
        Friend Shared Sub SetListControlFormattingEnabled3(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ListControl).FormattingEnabled = value
        End Sub
        ''' <summary>
        ''' Same assignment as the other location setters; any Control subclass is accepted.
        ''' </summary>
        Friend Shared Sub SetControlLocation614(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName613(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize612(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex712(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Another Label AutoSize setter with the same effect on a later Size assignment.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize412(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation712(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName713(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        ''' <summary>
        ''' Same size assignment; the control may still adjust the result to its own limits.
        ''' </summary>
        Friend Shared Sub SetControlSize713(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex812(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption; an ampersand is treated as a mnemonic here too while the label's
        ''' UseMnemonic is True, which is its default.
        ''' </summary>
        Friend Shared Sub SetLabelText414(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Font arrives as Object and is converted at run time, exactly as in SetControlFont20.
        ''' </summary>
        Friend Shared Sub SetControlFont212(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation812(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName812(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize814(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex912(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox-only alignment; center and right alignment shift where typed characters appear
        ''' but do not change the stored text.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign28(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        ''' <summary>
        ''' Label AutoSize; with True, a later change of font or text recomputes the size again.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize512(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation911(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName911(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize912(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1013(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter with the same behaviour as the other Label text setters.
        ''' </summary>
        Friend Shared Sub SetLabelText513(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetControlFont312(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation1013(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1012(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1013(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1114(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment as in SetTextBoxTextAlign7; a control that is not a TextBox fails the
        ''' cast.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign37(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize611(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation1114(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1114(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1116(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1212(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText613(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' With AutoSize True a button grows to fit its text and image; for a Button the extent of
        ''' that growth is governed by AutoSizeMode, while CheckBox and RadioButton fit their
        ''' content directly.
        ''' </summary>
        Friend Shared Sub SetButtonBaseAutoSize6(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetControlFont411(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        ''' <summary>
        ''' FromArgb with three arguments builds an opaque color whose alpha is always 255; each
        ''' argument must lie between 0 and 255, so CreateColorFromRgb3(255, 128, 0) gives A 255, R
        ''' 255, G 128, B 0, while 256 or -1 throws ArgumentException.
        ''' </summary>
        Friend Shared Function CreateColorFromRgb3(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As System.Drawing.Color
            CreateColorFromRgb3 = System.Drawing.Color.FromArgb(red, green, blue)
        End Function
        ''' <summary>
        ''' Same as SetControlForeColor10; a color built by CreateColorFromRgb3 can be passed
        ''' directly.
        ''' </summary>
        Friend Shared Sub SetControlForeColor28(ByVal control As Object, ByVal value As System.Drawing.Color)
            DirectCast(control, System.Windows.Forms.Control).ForeColor = value
        End Sub
        Friend Shared Sub SetControlLocation1212(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1211(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1212(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1313(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' ButtonBase caption, with the same mnemonic handling as SetButtonBaseText6.
        ''' </summary>
        Friend Shared Sub SetButtonBaseText32(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetButtonBaseUseVisualStyleBackColor32(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' A hidden control is skipped by tab navigation and takes no mouse input, but it stays in
        ''' its parent's Controls with all its values; reading Visible back also returns False
        ''' whenever any parent is hidden.
        ''' </summary>
        Friend Shared Sub SetControlVisible49(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Control).Visible = value
        End Sub
        ''' <summary>
        ''' Runtime conversion of the Object to Font, as in the other font setters.
        ''' </summary>
        Friend Shared Sub SetControlFont510(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation1312(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1311(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1311(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1413(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment setter; the enum value must belong to HorizontalAlignment.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign46(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize710(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        ''' <summary>
        ''' Same location assignment, in pixels from the parent's client-area corner.
        ''' </summary>
        Friend Shared Sub SetControlLocation1413(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1413(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1412(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1512(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter; an auto-sizing label resizes to the new text.
        ''' </summary>
        Friend Shared Sub SetLabelText712(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Same runtime Font conversion; a non-Font value throws InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetControlFont69(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation1513(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1511(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1511(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1612(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign54(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize88(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation1613(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1612(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1612(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1713(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText811(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetControlFont78(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation1713(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1713(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1713(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1813(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign62(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize98(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation1813(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1814(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1813(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex1911(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText910(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Font setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetControlFont84(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation1913(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName1913(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize1913(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex2011(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign72(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetControlFont93(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation2013(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName2013(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize2013(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex2111(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment; only TextBox and its subclasses pass the cast.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign8(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize106(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation2112(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName2113(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize2114(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex2211(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText1011(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize116(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation2212(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName2212(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize2212(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex2310(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText1111(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetControlLocation2311(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName2312(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize2311(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex249(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' ButtonBase caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetButtonBaseText42(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.ButtonBase).Text = value
        End Sub
        ''' <summary>
        ''' Same visual-style flag as SetButtonBaseUseVisualStyleBackColor6.
        ''' </summary>
        Friend Shared Sub SetButtonBaseUseVisualStyleBackColor42(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' Font setter with the same runtime conversion.
        ''' </summary>
        Friend Shared Sub SetControlFont102(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation249(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName249(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize2411(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex257(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelAutoSize127(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation257(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName257(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize258(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex266(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText129(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize136(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation266(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName267(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize267(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex276(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText138(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Same as SetComboBoxDropDownStyle3; with DropDownList the text can only become one of the
        ''' items, so typed text is not accepted.
        ''' </summary>
        Friend Shared Sub SetComboBoxDropDownStyle22(ByVal control As Object, ByVal value As System.Windows.Forms.ComboBoxStyle)
            DirectCast(control, System.Windows.Forms.ComboBox).DropDownStyle = value
        End Sub
        ''' <summary>
        ''' Same as SetListControlFormattingEnabled3; any ListControl subclass passes the cast.
        ''' </summary>
        Friend Shared Sub SetListControlFormattingEnabled22(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.ListControl).FormattingEnabled = value
        End Sub
        Friend Shared Sub SetControlLocation277(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName276(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize277(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex284(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelAutoSize145(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation285(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName286(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize286(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex294(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText147(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Same as CreateColorFromRgb3; the result is always opaque and each component must be
        ''' between 0 and 255.
        ''' </summary>
        Friend Shared Function CreateColorFromRgb23(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As System.Drawing.Color
            CreateColorFromRgb23 = System.Drawing.Color.FromArgb(red, green, blue)
        End Function
        ''' <summary>
        ''' A BackColor whose alpha is below 255 is refused with ArgumentException by controls that
        ''' do not support transparent back colors; colors from the RGB functions here always have
        ''' alpha 255, so they never trigger that.
        ''' </summary>
        Friend Shared Sub SetControlBackColor7(ByVal control As Object, ByVal value As System.Drawing.Color)
            DirectCast(control, System.Windows.Forms.Control).BackColor = value
        End Sub
        ''' <summary>
        ''' Label border: None, FixedSingle or Fixed3D; a value outside BorderStyle throws
        ''' InvalidEnumArgumentException.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle6(ByVal control As Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, System.Windows.Forms.Label).BorderStyle = value
        End Sub
        Friend Shared Sub SetControlFont112(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation294(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName295(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize295(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex304(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText158(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Label TextAlign uses ContentAlignment, so MiddleRight right-aligns the text and centers
        ''' it vertically; on an auto-sizing label the box already fits the text, so alignment shows
        ''' only when AutoSize is False.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign31(ByVal control As Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, System.Windows.Forms.Label).TextAlign = value
        End Sub
        Friend Shared Sub SetControlFont122(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.Control).Font = value
        End Sub
        Friend Shared Sub SetControlLocation303(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName304(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize304(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex315(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' TextBox alignment setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign9(ByVal control As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, System.Windows.Forms.TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize153(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation315(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName316(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize317(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex323(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText166(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize163(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation324(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName325(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize325(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex333(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText175(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize174(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation335(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName334(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize335(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        Friend Shared Sub SetControlTabIndex343(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label caption setter identical to the others.
        ''' </summary>
        Friend Shared Sub SetLabelText184(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Label).Text = value
        End Sub
        ''' <summary>
        ''' Gives a PictureBox a border of None, FixedSingle or Fixed3D; the cast is to PictureBox,
        ''' so no other control type is accepted.
        ''' </summary>
        Friend Shared Sub SetPictureBoxBorderStyle8(ByVal control As Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, System.Windows.Forms.PictureBox).BorderStyle = value
        End Sub
        Friend Shared Sub SetControlLocation343(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName344(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize343(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' Although TabIndex is declared on Control, this cast is to PictureBox, so only a
        ''' PictureBox or its subclass passes.
        ''' </summary>
        Friend Shared Sub SetPictureBoxTabIndex10(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.PictureBox).TabIndex = value
        End Sub
        ''' <summary>
        ''' Sets TabStop through a PictureBox cast; a control of any other type fails with
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetPictureBoxTabStop11(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.PictureBox).TabStop = value
        End Sub
        Friend Shared Sub SetPictureBoxBorderStyle24(ByVal control As Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, System.Windows.Forms.PictureBox).BorderStyle = value
        End Sub
        ''' <summary>
        ''' The Object is converted to Image at run time; how it is drawn depends on SizeMode.
        ''' </summary>
        Friend Shared Sub SetPictureBoxImage9(ByVal control As Object, ByVal value As Object)
            DirectCast(control, System.Windows.Forms.PictureBox).Image = value
        End Sub
        Friend Shared Sub SetControlLocation353(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlName353(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        Friend Shared Sub SetControlSize353(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' Normal draws the image from the upper-left corner and clips it, StretchImage fills the
        ''' box, AutoSize resizes the box to the image and replaces any Size given, CenterImage
        ''' centers it, and Zoom keeps the aspect ratio, so a 200 by 100 image in a 100 by 100 box
        ''' is drawn 100 by 50, centered vertically.
        ''' </summary>
        Friend Shared Sub SetPictureBoxSizeMode3(ByVal control As Object, ByVal value As System.Windows.Forms.PictureBoxSizeMode)
            DirectCast(control, System.Windows.Forms.PictureBox).SizeMode = value
        End Sub
        ''' <summary>
        ''' PictureBox-only tab index, as in SetPictureBoxTabIndex10.
        ''' </summary>
        Friend Shared Sub SetPictureBoxTabIndex26(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.PictureBox).TabIndex = value
        End Sub
        ''' <summary>
        ''' PictureBox-only TabStop, as in SetPictureBoxTabStop11.
        ''' </summary>
        Friend Shared Sub SetPictureBoxTabStop25(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.PictureBox).TabStop = value
        End Sub
        ''' <summary>
        ''' AccessibleDescription is reported to accessibility clients such as screen readers and
        ''' has no effect on what is drawn.
        ''' </summary>
        Friend Shared Sub SetControlAccessibleDescription5(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).AccessibleDescription = value
        End Sub
        Friend Shared Sub SetControlLocation362(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        Friend Shared Sub SetControlSize363(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub
        ''' <summary>
        ''' Same tab-order assignment; zero or greater is required.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex352(ByVal control As Object, ByVal value As Integer)
            DirectCast(control, System.Windows.Forms.Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Label AutoSize; with True the Size given by a later size call on the same label does not
        ''' hold.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize183(ByVal control As Object, ByVal value As Boolean)
            DirectCast(control, System.Windows.Forms.Label).AutoSize = value
        End Sub
        Friend Shared Sub SetControlLocation372(ByVal control As Object, ByVal value As System.Drawing.Point)
            DirectCast(control, System.Windows.Forms.Control).Location = value
        End Sub
        ''' <summary>
        ''' Same name assignment; a duplicate name is accepted and affects only lookups by key.
        ''' </summary>
        Friend Shared Sub SetControlName362(ByVal control As Object, ByVal value As String)
            DirectCast(control, System.Windows.Forms.Control).Name = value
        End Sub
        ''' <summary>
        ''' Same size assignment as the other Control size setters, subject to AutoSize, docking and
        ''' size limits.
        ''' </summary>
        Friend Shared Sub SetControlSize372(ByVal control As Object, ByVal value As System.Drawing.Size)
            DirectCast(control, System.Windows.Forms.Control).Size = value
        End Sub

    End Class


End Class

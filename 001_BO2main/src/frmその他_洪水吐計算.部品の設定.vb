' Holds a nested helper class of shared one-line routines that set one property on a Windows Forms
' object, add a child control, or build a color. Most take the target as Object and cast it with
' DirectCast to Label, Control, TextBox, ButtonBase, RadioButton, GroupBox or
' Control.ControlCollection. A wrong type therefore surfaces only at run time as
' InvalidCastException, and a Nothing target ends in NullReferenceException. Many routines share a
' body and differ only by numeric suffix, so any member of a family can replace another. Children
' reach a parent in two steps: a GetControlControls routine returns the parent's Controls
' collection as Object, and an AddChildControl routine casts it back and adds the child.
Partial Class frmその他_洪水吐計算
    Inherits System.Windows.Forms.Form

    Partial Friend Class Ω

        ''' <summary>
        ''' With True, the label resizes itself to fit its text and font. A size written later
        ''' through a SetControlSize routine can then be replaced by that automatic sizing, so order
        ''' these calls with that in mind.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize(ByVal target As System.Object, ByVal value As System.Boolean)
            ' The target must be a Label or a class derived from it, such as LinkLabel. Any other
            ' control, for example a TextBox, throws InvalidCastException here rather than being
            ' skipped.
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Location is measured in pixels from the top-left corner of the parent's client area. A
        ''' Point of (12, 30) places the control 12 pixels right and 30 down inside whatever
        ''' container it is added to.
        ''' </summary>
        Friend Shared Sub SetControlLocation(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            ' Casting to the Control base class rather than a concrete type lets this single
            ' routine position labels, text boxes, buttons and group boxes.
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Name is not shown to the user. It is the key under which the control can be looked up in
        ''' its parent's Controls collection, through the string indexer or ControlCollection.Find.
        ''' </summary>
        Friend Shared Sub SetControlName(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Size writes Width and Height together. A Size of (100, 20) gives a control 100 pixels
        ''' wide and 20 tall, unless AutoSize or docking recomputes it afterwards.
        ''' </summary>
        Friend Shared Sub SetControlSize(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex orders keyboard focus among controls that share one parent, lowest first. The
        ''' Control setter throws ArgumentOutOfRangeException for a negative value, so 0 is the
        ''' smallest index accepted.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Label.Text is the displayed caption. On an AutoSize label, a longer caption also widens
        ''' the label.
        ''' </summary>
        Friend Shared Sub SetLabelText(ByVal target As System.Object, ByVal value As System.String)
            ' Because the cast is to Label, a text box or button needs SetTextBoxText or
            ' SetButtonText instead, even though each of them writes a Text property.
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlLocation; the numeric suffix is the sole difference, so either
        ''' can be called with the same result.
        ''' </summary>
        Friend Shared Sub SetControlLocation23(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Nothing here checks that the name is unique among siblings. Two controls given one name
        ''' are both kept, and the string indexer of the parent's Controls collection returns the
        ''' first of them.
        ''' </summary>
        Friend Shared Sub SetControlName24(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Mirrors SetControlSize. A Size of (0, 0) is accepted by the setter and leaves the
        ''' control with no visible area.
        ''' </summary>
        Friend Shared Sub SetControlSize24(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Indexes only need to be ordered within a single parent. TabIndex 3 inside a GroupBox and
        ''' TabIndex 3 directly on the form do not conflict; the group box's own index decides when
        ''' its children are reached.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex22(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Sets the horizontal alignment of the text inside the box. With Right, a short entry such
        ''' as 12.5 sits against the right edge, and longer entries extend leftward.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            ' TextAlign is declared on TextBox, so a RichTextBox or MaskedTextBox target throws
            ' InvalidCastException, as neither derives from TextBox.
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Identical to SetLabelAutoSize and interchangeable with it.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize22(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Coordinates are relative to whichever parent the control ends up in. Moving it to
        ''' another container through an AddChildControl routine keeps the numbers but changes where
        ''' it appears on screen.
        ''' </summary>
        Friend Shared Sub SetControlLocation32(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlName.
        ''' </summary>
        Friend Shared Sub SetControlName32(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlSize; the width and height given are used as-is unless the
        ''' control sizes itself.
        ''' </summary>
        Friend Shared Sub SetControlSize32(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex, including the exception for a negative value.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex32(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A line break such as vbCrLf inside the value makes the label show several lines. When
        ''' AutoSize is on, the label grows in height to fit them.
        ''' </summary>
        Friend Shared Sub SetLabelText22(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' With False, the label keeps the Size it was given. Text that does not fit wraps at word
        ''' boundaries, and anything beyond the height is cut off.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize32(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlLocation.
        ''' </summary>
        Friend Shared Sub SetControlLocation42(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName42(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlSize.
        ''' </summary>
        Friend Shared Sub SetControlSize42(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex. A value of 0 places the control first among its
        ''' siblings in the Tab order.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex42(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText; the cast to Label still applies.
        ''' </summary>
        Friend Shared Sub SetLabelText32(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Another copy of the location setter, with no behavior of its own beyond the
        ''' Control.Location write.
        ''' </summary>
        Friend Shared Sub SetControlLocation52(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName52(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize52(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Mirrors the other TabIndex setters. The order takes effect when the user presses Tab,
        ''' not when the form is first shown.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex52(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign. Center places the text midway between the edges of the
        ''' box.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign22(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelAutoSize.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize42(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlLocation.
        ''' </summary>
        Friend Shared Sub SetControlLocation62(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName62(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlSize.
        ''' </summary>
        Friend Shared Sub SetControlSize62(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex62(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText42(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelAutoSize. Turning AutoSize on after a size was set discards that
        ''' size in favour of the text's preferred size.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize52(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlLocation.
        ''' </summary>
        Friend Shared Sub SetControlLocation72(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName72(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize72(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex72(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText52(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetControlLocation82(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName82(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize82(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex82(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign. Left is the value a TextBox has when this is never
        ''' called.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign32(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelAutoSize.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize62(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation92(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName92(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize92(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex92(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText62(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLabelAutoSize72(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation102(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName102(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize102(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex102(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText72(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetControlLocation112(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName112(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize112(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex112(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign; the target must derive from TextBox.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign42(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelAutoSize82(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation122(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName122(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize122(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex122(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText82(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetControlLocation132(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName132(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize132(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex132(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign52(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelAutoSize92(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation142(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName142(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize142(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex142(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText92(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLabelAutoSize102(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation152(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName152(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize152(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex152(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText102(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetControlLocation162(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName162(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize162(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex162(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign, despite the smaller suffix.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign6(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' The cast is to ButtonBase, the shared base of Button, CheckBox and RadioButton. That one
        ''' routine can therefore auto-size any of the three; with True, the control grows to fit
        ''' its text and image.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value
        End Sub

        ''' <summary>
        ''' Returns the named color Color.Blue, which is fully opaque with red 0, green 0 and blue
        ''' 255. Its result is meant to be passed to SetControlForeColor2.
        ''' </summary>
        Friend Shared Function GetBlueColor2() As System.Drawing.Color
            Return System.Drawing.Color.Blue
        End Function

        ''' <summary>
        ''' ForeColor is an ambient property. Children of this control that never had their own
        ''' ForeColor set draw their text in the parent's color, so setting it on a container also
        ''' recolors their labels.
        ''' </summary>
        Friend Shared Sub SetControlForeColor2(ByVal target As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).ForeColor = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlLocation.
        ''' </summary>
        Friend Shared Sub SetControlLocation172(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName172(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize172(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex172(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Writes the caption through ButtonBase, so it works equally for a Button, a CheckBox or a
        ''' RadioButton. An ampersand before a letter marks that letter as a keyboard mnemonic.
        ''' </summary>
        Friend Shared Sub SetButtonText(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value
        End Sub

        ''' <summary>
        ''' With True, the button's background is drawn by the current visual style when visual
        ''' styles are enabled, and any BackColor set on it is not used for that background.
        ''' </summary>
        Friend Shared Sub SetButtonUseVisualStyleBackColor(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelAutoSize.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize11(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation182(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName182(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize182(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex182(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText11(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLabelAutoSize12(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation192(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName192(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize192(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex192(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText12(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLabelAutoSize13(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation202(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName202(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize202(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex202(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText13(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Returns the parent's own ControlCollection, typed as Object, not a separate list. The
        ''' matching AddChildControl routine casts it back, and the child appears in this parent.
        ''' </summary>
        Friend Shared Function GetControlControls(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Controls.Add appends the child at the end of the collection. Index 0 is the front of the
        ''' z-order, so a child added later is drawn behind earlier ones where they overlap. A
        ''' control already in another parent is moved here, since a control has one parent.
        ''' </summary>
        Friend Shared Sub AddChildControl(ByVal target As System.Object, ByVal value As System.Object)
            ' The value is cast to Control. Passing a plain Object such as a Font or a string
            ' throws InvalidCastException before anything is added.
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        ''' <summary>
        ''' Same body as GetControlControls; its result is intended for AddChildControl210.
        ''' </summary>
        Friend Shared Function GetControlControls2(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Same body as AddChildControl. The target must be a ControlCollection, not the parent
        ''' control itself, so it is called with a GetControlControls result.
        ''' </summary>
        Friend Shared Sub AddChildControl210(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls3(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl310(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        ''' <summary>
        ''' Same body as GetControlControls.
        ''' </summary>
        Friend Shared Function GetControlControls4(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Same body as AddChildControl.
        ''' </summary>
        Friend Shared Sub AddChildControl49(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls5(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl52(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        ''' <summary>
        ''' Same body as GetControlControls.
        ''' </summary>
        Friend Shared Function GetControlControls6(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Same body as AddChildControl; the order of calls decides the child's z-order position.
        ''' </summary>
        Friend Shared Sub AddChildControl62(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls7(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl72(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls8(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl82(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls9(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl92(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        ''' <summary>
        ''' Same body as GetControlControls.
        ''' </summary>
        Friend Shared Function GetControlControls10(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl102(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls11(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Same body as AddChildControl.
        ''' </summary>
        Friend Shared Sub AddChildControl112(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        ''' <summary>
        ''' Same body as SetControlLocation.
        ''' </summary>
        Friend Shared Sub SetControlLocation212(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName212(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize212(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex212(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' The cast is to GroupBox. TabStop decides whether the box itself can take focus with the
        ''' Tab key; its children keep their own Tab handling either way.
        ''' </summary>
        Friend Shared Sub SetGroupBoxTabStop2(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value
        End Sub

        ''' <summary>
        ''' Same body as SetButtonAutoSize.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize2(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation222(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName222(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize222(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex222(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With False, the radio button is left out of the Tab key sequence while keeping its
        ''' TabIndex. The cast is to RadioButton, so a plain Button target throws
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetRadioButtonTabStop(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.RadioButton).TabStop = value
        End Sub

        ''' <summary>
        ''' Same body as SetButtonText.
        ''' </summary>
        Friend Shared Sub SetButtonText22(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetButtonUseVisualStyleBackColor.
        ''' </summary>
        Friend Shared Sub SetButtonUseVisualStyleBackColor22(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub

        ''' <summary>
        ''' Same body as SetButtonAutoSize.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize3(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value
        End Sub

        Friend Shared Sub SetControlLocation232(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName232(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize232(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex23(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetRadioButtonTabStop.
        ''' </summary>
        Friend Shared Sub SetRadioButtonTabStop2(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.RadioButton).TabStop = value
        End Sub

        ''' <summary>
        ''' Same body as SetButtonText.
        ''' </summary>
        Friend Shared Sub SetButtonText3(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value
        End Sub

        Friend Shared Sub SetButtonUseVisualStyleBackColor3(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelAutoSize.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize14(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, and the body casts it to System.Drawing.Font, so any
        ''' other argument throws InvalidCastException. The MarshalAs attribute names Control's
        ''' ActiveX font marshaler; it concerns COM interop and does not alter a direct managed
        ''' call.
        ''' </summary>
        Friend Shared Sub SetControlFont2(ByVal target As System.Object,
            <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            ' Font is ambient. Child controls that never had their own Font set take on the one
            ' assigned here, and an AutoSize label re-measures its text with it.
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)
        End Sub

        Friend Shared Sub SetControlLocation24(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName242(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize242(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex24(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelText.
        ''' </summary>
        Friend Shared Sub SetLabelText14(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetControlLocation25(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName25(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize25(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex25(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Sets the box's initial contents; the user can then edit the text. The cast is to
        ''' TextBox, so a Label target throws instead of receiving the text.
        ''' </summary>
        Friend Shared Sub SetTextBoxText(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign7(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation26(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName26(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize26(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex26(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxText.
        ''' </summary>
        Friend Shared Sub SetTextBoxText22(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxTextAlign.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign8(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation27(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName27(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize27(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex27(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxText.
        ''' </summary>
        Friend Shared Sub SetTextBoxText32(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        Friend Shared Sub SetTextBoxTextAlign9(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation28(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName28(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize28(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex28(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetTextBoxText.
        ''' </summary>
        Friend Shared Sub SetTextBoxText4(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        Friend Shared Sub SetTextBoxTextAlign10(ByVal target As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Builds an opaque color with alpha fixed at 255. Each component must lie between 0 and
        ''' 255, so (255, 255, 192) gives A=255, R=255, G=255, B=192, while a red of 300 makes
        ''' Color.FromArgb throw ArgumentException.
        ''' </summary>
        Friend Shared Function GetColorFromRgb(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' BackColor fills the control's background. A FromArgb color is fully opaque, so nothing
        ''' behind the control shows through.
        ''' </summary>
        Friend Shared Sub SetControlBackColor2(ByVal target As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).BackColor = value
        End Sub

        ''' <summary>
        ''' Label.BorderStyle chooses between None, FixedSingle and Fixed3D. With a border, the
        ''' drawn frame lies within the label's own bounds.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle(ByVal target As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(target, System.Windows.Forms.Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlFont2, with the same cast to Font and the same interop-only
        ''' attribute.
        ''' </summary>
        Friend Shared Sub SetControlFont22(ByVal target As System.Object,
            <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)
        End Sub

        Friend Shared Sub SetControlLocation29(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName29(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize29(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex29(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText15(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' ContentAlignment combines top, middle or bottom with left, center or right. Its effect
        ''' is visible only when the label is larger than its text, for example when AutoSize is
        ''' False and a larger Size was set.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign(ByVal target As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Same body as GetColorFromRgb, with the same 0 to 255 range per component.
        ''' </summary>
        Friend Shared Function GetColorFromRgb2(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        Friend Shared Sub SetControlBackColor22(ByVal target As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).BackColor = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelBorderStyle.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle2(ByVal target As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(target, System.Windows.Forms.Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlFont3(ByVal target As System.Object,
            <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)
        End Sub

        Friend Shared Sub SetControlLocation30(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName30(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize30(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex30(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText16(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelTextAlign.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign2(ByVal target As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Same body as GetColorFromRgb. For example, (0, 0, 0) produces opaque black.
        ''' </summary>
        Friend Shared Function GetColorFromRgb3(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        Friend Shared Sub SetControlBackColor3(ByVal target As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).BackColor = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelBorderStyle.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle3(ByVal target As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(target, System.Windows.Forms.Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlFont2.
        ''' </summary>
        Friend Shared Sub SetControlFont4(ByVal target As System.Object,
            <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)
        End Sub

        Friend Shared Sub SetControlLocation31(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName31(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize31(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex31(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText17(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelTextAlign; the cast is to Label, so a TextBox target throws.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign3(ByVal target As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Same body as GetColorFromRgb.
        ''' </summary>
        Friend Shared Function GetColorFromRgb4(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        Friend Shared Sub SetControlBackColor4(ByVal target As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).BackColor = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle4(ByVal target As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(target, System.Windows.Forms.Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlFont2.
        ''' </summary>
        Friend Shared Sub SetControlFont5(ByVal target As System.Object,
            <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)
        End Sub

        Friend Shared Sub SetControlLocation322(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName322(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize322(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex322(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText18(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Same body as SetLabelTextAlign.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign4(ByVal target As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Same body as GetControlControls; it pairs with AddChildControl122 to place a child in
        ''' this parent.
        ''' </summary>
        Friend Shared Function GetControlControls12(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Same body as AddChildControl.
        ''' </summary>
        Friend Shared Sub AddChildControl122(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls13(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl132(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControlControls14(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddChildControl142(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        ''' <summary>
        ''' Same body as GetControlControls.
        ''' </summary>
        Friend Shared Function GetControlControls15(ByVal target As System.Object) As System.Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Same body as AddChildControl.
        ''' </summary>
        Friend Shared Sub AddChildControl152(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))
        End Sub

        Friend Shared Sub SetControlLocation33(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName33(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize33(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex33(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetGroupBoxTabStop2.
        ''' </summary>
        Friend Shared Sub SetGroupBoxTabStop22(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlFont2. Set on a group box, the font also reaches the children
        ''' that have no font of their own.
        ''' </summary>
        Friend Shared Sub SetControlFont6(ByVal target As System.Object,
            <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)
        End Sub

        ''' <summary>
        ''' The value is cast to System.Drawing.Image. Nothing passes through the cast as Nothing
        ''' and leaves the button without an image, while any non-image object throws
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetButtonImage2(ByVal target As System.Object, ByVal value As System.Object)
            DirectCast(target, System.Windows.Forms.ButtonBase).Image = DirectCast(value, System.Drawing.Image)
        End Sub

        ''' <summary>
        ''' ImageAlign positions the image inside the button's bounds, independently of where its
        ''' text is aligned. For example, MiddleLeft keeps the image against the left edge, centered
        ''' vertically.
        ''' </summary>
        Friend Shared Sub SetButtonImageAlign2(ByVal target As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(target, System.Windows.Forms.ButtonBase).ImageAlign = value
        End Sub

        Friend Shared Sub SetControlLocation34(ByVal target As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetControlName34(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize34(ByVal target As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Same body as SetControlTabIndex.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex34(ByVal target As System.Object, ByVal value As System.Int32)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Same body as SetRadioButtonTabStop.
        ''' </summary>
        Friend Shared Sub SetRadioButtonTabStop3(ByVal target As System.Object, ByVal value As System.Boolean)
            DirectCast(target, System.Windows.Forms.RadioButton).TabStop = value
        End Sub

        ''' <summary>
        ''' Same body as SetButtonText, casting to ButtonBase, so a radio button's caption is set
        ''' this way as well.
        ''' </summary>
        Friend Shared Sub SetButtonText4(ByVal target As System.Object, ByVal value As System.String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value
        End Sub

    End Class

End Class

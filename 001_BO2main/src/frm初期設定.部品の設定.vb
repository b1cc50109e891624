Partial Class frm初期設定
    Inherits System.Windows.Forms.Form

    Friend Partial Class ControlSetters

        ''' <summary>
        ''' Every helper in this class takes its target as Object and converts it with DirectCast,
        ''' so the caller must pass a Control, or for the Label and TextBox setters an instance of
        ''' that class or a subclass. Any other type throws InvalidCastException before any property
        ''' changes. Nothing passes the cast but then throws NullReferenceException on the
        ''' assignment, so a control must be created before it is handed in.
        ''' </summary>
        Friend Shared Sub SetControlName1(ByVal control As System.Object, ByVal value As System.String)
            ' Control does not check that names are unique. Two controls under one parent can both
            ' receive the same value; Controls.Find then returns both, and the string indexer of
            ' ControlCollection returns only the first match. The key is read at lookup time, so
            ' renaming a control after it is added changes which key finds it.
            DirectCast(control, Control).Name = value
        End Sub


        ''' <summary>
        ''' Size is in pixels and moves only the right and bottom edges, because Location keeps the
        ''' top-left corner. The final bounds are the same whichever of this and SetControlLocation6
        ''' runs first: a 100 by 20 size at Point(12, 40) ends at x 112, y 60 either way.
        ''' </summary>
        Friend Shared Sub SetControlSize2(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            ' Each assignment raises Resize and SizeChanged and asks the parent to lay out again.
            ' Changing a parent's size with anchored or docked children moves those children as
            ' well.
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex must not be negative, or the setter throws ArgumentOutOfRangeException.
        ''' Siblings may share a value, and Windows Forms then falls back to their z-order, so the
        ''' tab sequence only follows these numbers when each sibling has its own.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex3(ByVal control As System.Object, ByVal value As System.Int32)
            ' Only siblings with the same parent are compared, so this number orders the control
            ' within its own container and says nothing about controls inside other panels or
            ' group boxes.
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A Nothing value is stored as an empty string. If the label's AutoSize is on, changing
        ''' the text resizes the label, and a size set earlier through a SetControlSize helper is
        ''' overridden.
        ''' </summary>
        Friend Shared Sub SetLabelText42(ByVal control As System.Object, ByVal value As System.String)
            ' With UseMnemonic on, which is the default, an ampersand marks an access key. "&Code"
            ' shows "Code" with the C underlined, and Alt+C moves focus to the next control after
            ' the label in tab order, because a label cannot take focus itself. Write "&&" to show
            ' a single ampersand.
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' ContentAlignment covers both axes. The vertical part only shows when the label is taller
        ''' than its text. With a 30 pixel high label and 12 pixel text, MiddleRight leaves about 9
        ''' pixels above and below the text, and TopRight leaves all 18 below it.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign52(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            ' Values outside the ContentAlignment members are rejected with
            ' InvalidEnumArgumentException. While AutoSize is on, the label shrinks to fit its
            ' text, so there is no spare room and every alignment looks the same.
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' The point is relative to the top-left of the parent's client area, not to the screen.
        ''' Point(12, 40) puts the control 12 pixels right of and 40 pixels below that origin. A
        ''' control that has no parent yet keeps the value and is placed by it once it is added.
        ''' </summary>
        Friend Shared Sub SetControlLocation6(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            ' Point is a structure, so the control keeps its own copy, and a later change to the
            ' caller's variable does not move it. A real move raises Move and LocationChanged on
            ' the control.
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' The key lookups of ControlCollection match names without regard to case. "txtCode" and
        ''' "TXTCODE" under one parent therefore count as the same key, and the first one found
        ''' wins.
        ''' </summary>
        Friend Shared Sub SetControlName7(ByVal control As System.Object, ByVal value As System.String)
            ' The name is never shown to the user, and setting it does not repaint anything. It
            ' matters only to key lookups such as Controls.Find, ContainsKey and RemoveByKey.
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' The requested size is limited by MinimumSize and MaximumSize when they are set. With a
        ''' MinimumSize of 50 by 0, asking for 30 by 20 leaves the control at 50 by 20.
        ''' </summary>
        Friend Shared Sub SetControlSize8(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            ' If the target is a single-line TextBox with AutoSize on, its height comes from its
            ' font, so only the width of this value is sure to stick.
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' Gaps in the numbers do not matter. Siblings with indexes 3, 7 and 20 are visited in that
        ''' order, exactly as 1, 2 and 3 would be.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex9(ByVal control As System.Object, ByVal value As System.Int32)
            ' The Tab key only stops on controls whose TabStop is on. A TextBox has it on by
            ' default, while a Label has it off and is passed over.
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' TextBox alignment is horizontal only: Left, Right or Center. A ContentAlignment value
        ''' meant for a label cannot be passed here, because the parameter type differs, so label
        ''' and text box alignment need separate helpers.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign102(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            ' The alignment applies to the text as the user types it as well as to text set in
            ' code. It does not change the box's size or position.
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Negative coordinates are accepted. Point(-10, 5) leaves the leftmost 10 pixels of the
        ''' control outside the parent's client area, where they are clipped.
        ''' </summary>
        Friend Shared Sub SetControlLocation11(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            ' When the control is docked, the parent's layout decides its position and replaces
            ' this value on the next layout pass.
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' Renaming does not affect any variable that already refers to the control. Only lookups
        ''' by string key see the new name.
        ''' </summary>
        Friend Shared Sub SetControlName12(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' The right and bottom edges follow from Location plus Size. At Point(20, 30), a size of
        ''' 80 by 24 gives Right 100 and Bottom 54.
        ''' </summary>
        Friend Shared Sub SetControlSize13(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            ' Size is a structure as well, so the control stores a copy, and later changes to the
            ' caller's value have no effect.
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' Shift+Tab walks the same order backwards. Changing this number therefore also changes
        ''' which control Shift+Tab reaches from the one after it.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex14(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Center puts the text in the middle of the edit area. In a box about 100 pixels wide,
        ''' text 40 pixels wide has roughly 30 pixels on each side, less the border.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign15(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            ' A value other than Left, Right or Center is rejected with
            ' InvalidEnumArgumentException.
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' X grows to the right and Y grows downwards from the parent's top-left corner, so a
        ''' larger Y places the control lower.
        ''' </summary>
        Friend Shared Sub SetControlLocation16(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' An empty name is allowed. Such a control can still be reached by its position in the
        ''' parent's Controls collection, but no key lookup finds it.
        ''' </summary>
        Friend Shared Sub SetControlName17(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' Both dimensions are replaced at once. To change only the width, pass the new width
        ''' together with the control's current height; otherwise the height is reset as well.
        ''' </summary>
        Friend Shared Sub SetControlSize18(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' Two siblings with the same index are ordered by z-order, as described for
        ''' SetControlTabIndex3. Distinct numbers keep the Tab order from depending on that.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex19(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With Right, entries of different lengths end at the same edge. "7" and "1250" both
        ''' finish at the right side of the box, which lines up their last digits.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign20(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Location and Size may be set in either order. The final bounds match a single Bounds
        ''' assignment, though each call raises its own events.
        ''' </summary>
        Friend Shared Sub SetControlLocation21(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' Any string is accepted as a name, including spaces or characters that could not form a
        ''' Visual Basic identifier; no check is made here.
        ''' </summary>
        Friend Shared Sub SetControlName22(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' A size of 0 by 0 is accepted and leaves nothing to see, although Visible stays True.
        ''' </summary>
        Friend Shared Sub SetControlSize23(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' A control that is hidden or disabled keeps its index but is skipped when Tab moves
        ''' focus.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex24(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' The alignment neither pads nor trims the text. Reading Text back returns exactly the
        ''' characters typed.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign25(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Coordinates are relative to the direct parent. Point(5, 5) inside a panel placed at
        ''' Point(100, 100) puts the control near 105, 105 in the form's client area, shifted
        ''' further by the panel's border if it has one.
        ''' </summary>
        Friend Shared Sub SetControlLocation26(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' Nothing here prevents duplicates, so ContainsKey on the parent's Controls collection is
        ''' the way to check that a name is still free before reusing it.
        ''' </summary>
        Friend Shared Sub SetControlName27(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' For a control with a border, ClientSize is this size minus the border. The area that
        ''' holds the text is therefore a few pixels smaller on each axis than the value given.
        ''' </summary>
        Friend Shared Sub SetControlSize28(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex has no effect on drawing or layout. It only orders focus moves between sibling
        ''' controls.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex29(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' In a multiline box, every line uses this alignment; it cannot differ from line to line.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign30(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' A position far outside the parent, such as Point(5000, 5000), is kept as given. The
        ''' control then lies outside the visible part of the parent.
        ''' </summary>
        Friend Shared Sub SetControlLocation31(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' A name is a plain string key. After a rename, every lookup by the old name, such as
        ''' Controls.Find or the string indexer, returns an empty array or Nothing.
        ''' </summary>
        Friend Shared Sub SetControlName32(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' With Anchor set to both left and right, or to both top and bottom, resizing the parent
        ''' later stretches the control, so this value is only its starting size.
        ''' </summary>
        Friend Shared Sub SetControlSize33(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' A label's index decides where its access key sends focus, which is the next control in
        ''' tab order. A label at 4 placed before a text box at 5 hands focus to that text box.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex34(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' The alignment is stored even before the box is shown, and it takes effect when the box
        ''' is first drawn.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign35(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' A hidden control still stores its position, so it appears at this point once Visible
        ''' becomes True.
        ''' </summary>
        Friend Shared Sub SetControlLocation36(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' This is the same plain Name assignment as SetControlName1, with the same lack of a
        ''' uniqueness check.
        ''' </summary>
        Friend Shared Sub SetControlName37(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' Resize and SizeChanged are raised on the control itself when the size actually changes,
        ''' so handlers on it run during this call.
        ''' </summary>
        Friend Shared Sub SetControlSize38(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' The index may be any non-negative Int32. It need not be smaller than the number of
        ''' siblings.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex39(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Each helper changes only the control passed to it, so setting one box's alignment never
        ''' changes another's.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign40(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' FixedSingle and Fixed3D draw the border inside the label's existing bounds. The area
        ''' left for the text shrinks by the border width instead of the label growing, so a label
        ''' sized tightly to its text may clip it once a border is added.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle41(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            ' BorderStyle.None removes the border and gives that space back to the text area.
            ' Because of this, the border should be set before the size is checked against the
            ' text.
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' The point gives the top-left corner of the outer bounds, border included, not the corner
        ''' of the text area inside it.
        ''' </summary>
        Friend Shared Sub SetControlLocation42(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' Setting the name to Nothing is accepted and behaves like an empty name, so no key lookup
        ''' finds the control.
        ''' </summary>
        Friend Shared Sub SetControlName43(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' On a label with AutoSize on, the text's preferred size overwrites this value whenever
        ''' the text or font changes. Text set after this call therefore decides the result.
        ''' </summary>
        Friend Shared Sub SetControlSize44(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' A label cannot take focus, so its index matters only for its access key and for where it
        ''' sits among the controls around it.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex45(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' The same rules apply as for SetLabelText42. Nothing becomes an empty string, and with
        ''' AutoSize on the new text can undo an earlier size.
        ''' </summary>
        Friend Shared Sub SetLabelText46(ByVal control As System.Object, ByVal value As System.String)
            ' With AutoSize off and a fixed width, text that does not fit on one line wraps at
            ' spaces if the height allows more lines; otherwise the rest is cut off.
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' The same rules apply as for SetLabelTextAlign52. The vertical component only has an
        ''' effect when the label is taller than its text.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign47(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            ' When RightToLeft is Yes, left and right alignments are mirrored, so TopLeft draws at
            ' the right edge.
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' As with SetLabelBorderStyle41, the border takes its width from inside the label's
        ''' bounds.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle48(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            ' Only None, FixedSingle and Fixed3D are valid. Any other value throws
            ' InvalidEnumArgumentException.
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Move is raised during this call, so handlers see the control at its new position before
        ''' any later helper has run.
        ''' </summary>
        Friend Shared Sub SetControlLocation49(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' Controls.Find with searchAllChildren set to True also looks through nested containers,
        ''' so the same name under two different panels gives two matches.
        ''' </summary>
        Friend Shared Sub SetControlName50(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' A control with Dock set to Fill takes its size from the parent, and the value given here
        ''' is replaced at the next layout.
        ''' </summary>
        Friend Shared Sub SetControlSize51(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' Numbers only need to be unique among siblings. A label and a text box in different
        ''' containers may both use 0 without clashing.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex52(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' AutoEllipsis is off by default, so text that does not fit is clipped without an
        ''' ellipsis.
        ''' </summary>
        Friend Shared Sub SetLabelText53(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' Label alignment offers nine ContentAlignment values, three rows by three columns. For a
        ''' label 120 pixels wide holding text 60 pixels wide, MiddleCenter leaves 30 pixels on each
        ''' side.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign54(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' FixedSingle draws a one-pixel line just inside the bounds, and the text area shrinks by
        ''' that pixel on every side.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle55(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Moving a label does not move the control its access key leads to, because tab order, not
        ''' position, links the two.
        ''' </summary>
        Friend Shared Sub SetControlLocation56(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' The string is stored as given. Reading Name back returns it unchanged, including any
        ''' leading or trailing spaces.
        ''' </summary>
        Friend Shared Sub SetControlName57(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' A label taller than one line of text leaves room for the vertical part of TextAlign. In
        ''' a label exactly one line high, all vertical alignments look alike.
        ''' </summary>
        Friend Shared Sub SetControlSize58(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndexChanged is raised only when the new value differs from the old one.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex59(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A line break in the string, such as vbCrLf, starts a new line in the label. With
        ''' AutoSize on, the label grows in height to show every line.
        ''' </summary>
        Friend Shared Sub SetLabelText60(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' Bottom alignments place the last line on the lower edge. In a 40 pixel high label
        ''' holding two 12 pixel lines, BottomLeft leaves about 16 pixels above them.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign61(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Fixed3D draws a sunken edge inside the bounds, which takes more room from the text area
        ''' than the single line of FixedSingle.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle62(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Reading Left and Top afterwards returns this point's X and Y. Right and Bottom add the
        ''' current width and height to them.
        ''' </summary>
        Friend Shared Sub SetControlLocation63(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' The name is independent of the label's Text, and changing one never changes the other.
        ''' </summary>
        Friend Shared Sub SetControlName64(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' An AutoSize label ignores the width and height given here once it is laid out, because
        ''' its size follows its text and font instead.
        ''' </summary>
        Friend Shared Sub SetControlSize65(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' When the form is first shown, focus goes to the focusable control lowest in tab order
        ''' unless another control is made active first. A small index here can therefore decide
        ''' where typing starts.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex66(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With UseMnemonic turned off, an ampersand is drawn as itself and no access key is
        ''' created.
        ''' </summary>
        Friend Shared Sub SetLabelText67(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' Top alignments keep the first line on the upper edge whatever the label's height, so
        ''' extra height only adds empty space below.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign68(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' BorderStyle None, the default for a Label, draws no frame and leaves the full bounds to
        ''' the text.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle69(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Point.Empty, which is (0, 0), puts the control flush with the top-left corner of the
        ''' parent's client area.
        ''' </summary>
        Friend Shared Sub SetControlLocation70(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName71(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' With AutoSize off, a height smaller than one line in the current font cuts off the
        ''' bottom of the text.
        ''' </summary>
        Friend Shared Sub SetControlSize72(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' An index set before the control joins a parent is kept, and it is used once the control
        ''' is added.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex73(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A changed text raises TextChanged. With AutoSize on, the label then measures the new
        ''' text and adjusts its own size.
        ''' </summary>
        Friend Shared Sub SetLabelText74(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' The middle row centres vertically. A label 50 pixels high with 12 pixel text and
        ''' MiddleLeft has about 19 pixels above and below the line, at the left side.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign75(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' A border only changes how the label looks. It does not make the label a tab stop or let
        ''' it take focus.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle76(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Left and Top can also be set one at a time. Assigning Location sets both together and
        ''' moves the control once.
        ''' </summary>
        Friend Shared Sub SetControlLocation77(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName78(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize79(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex80(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Whitespace is kept as given. Leading spaces push the text right, and a text of only
        ''' spaces shows nothing yet still takes width when AutoSize is on.
        ''' </summary>
        Friend Shared Sub SetLabelText81(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign82(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle83(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation84(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' Controls.RemoveByKey uses this name to find the control to remove, and when two siblings
        ''' share the name only the first one is removed.
        ''' </summary>
        Friend Shared Sub SetControlName85(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize86(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' A label placed before a text box in tab order passes focus to it through the access key,
        ''' even if the label sits to the right of the box on screen.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex87(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText88(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' Right alignments put the text against the right edge. TopRight in a label 150 pixels
        ''' wide with 50 pixel text leaves 100 pixels empty on the left.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign89(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle90(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' Two siblings may share a location. The one higher in z-order is drawn on top and hides
        ''' the other.
        ''' </summary>
        Friend Shared Sub SetControlLocation91(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName92(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize93(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex94(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText95(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' BottomCenter centres horizontally and puts the text on the lower edge. In a label 100 by
        ''' 40 with text 60 by 12, about 20 pixels are left on each side and 28 above.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign96(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle97(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation98(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName99(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize100(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex101(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Text is stored even while the label is hidden and is shown once the label becomes
        ''' visible.
        ''' </summary>
        Friend Shared Sub SetLabelText102(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign103(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Changing the border redraws the label with the new frame, and its Location stays as it
        ''' was.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle104(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation105(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        ''' <summary>
        ''' A name is not needed for the control to work, because drawing, focus and events do not
        ''' use it.
        ''' </summary>
        Friend Shared Sub SetControlName106(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' Resize handlers on the control run inside this call, so they see the new size before the
        ''' next helper runs.
        ''' </summary>
        Friend Shared Sub SetControlSize107(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex108(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText109(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign110(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation111(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName112(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' A text box with Multiline on keeps the full height given here. Only a single-line box
        ''' with AutoSize on takes its height from the font.
        ''' </summary>
        Friend Shared Sub SetControlSize113(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' Focus order does not follow screen position. A box with a lower index gets focus first
        ''' even if it sits further down the form.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex114(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' TextAlignChanged is raised when the alignment changes, after the box has taken the new
        ''' value.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign115(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation116(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName117(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize118(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex119(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With Right alignment, new characters typed at the end appear at the right edge and push
        ''' the earlier ones leftwards.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign120(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' Setting Location does not bring the control to the front, so its z-order among
        ''' overlapping siblings stays as it was.
        ''' </summary>
        Friend Shared Sub SetControlLocation121(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName122(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize123(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex124(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A cast such as CType(3, HorizontalAlignment) compiles, but the setter rejects it,
        ''' because only 0, 1 and 2 (Left, Right and Center) are members.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign125(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation126(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName127(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize128(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex129(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetTextBoxTextAlign130(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation131(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName132(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize133(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex134(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetTextBoxTextAlign135(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation136(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName137(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize138(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex139(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A ReadOnly text box uses the alignment in the same way, since ReadOnly only stops
        ''' editing.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign140(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        Friend Shared Sub SetControlLocation141(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName142(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize143(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' A TextBox that is ReadOnly still takes focus and stays in tab order; only editing is
        ''' blocked.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex144(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetTextBoxTextAlign145(ByVal control As System.Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(control, TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' TextBox has its own BorderStyle property, but this helper casts to Label, so only a
        ''' Label or a subclass of Label can be passed here.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle146(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation147(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName148(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' A fixed size that fits the text in one font can clip it after a later font change,
        ''' because a fixed size does not follow the font.
        ''' </summary>
        Friend Shared Sub SetControlSize149(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex150(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With AutoSize on, the label grows to the right from its Location, so a longer text can
        ''' overlap a control placed just to its right.
        ''' </summary>
        Friend Shared Sub SetLabelText151(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' TopLeft is the default label alignment, so assigning it to a fresh label changes nothing
        ''' visible.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign152(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle153(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation154(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName155(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize156(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        ''' <summary>
        ''' Assigning the value the control already has changes nothing and raises no event.
        ''' </summary>
        Friend Shared Sub SetControlTabIndex157(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText158(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign159(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle160(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation161(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName162(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize163(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex164(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A longer text on an AutoSize label widens it, and nothing keeps it inside the parent, so
        ''' it can run past the parent's right edge.
        ''' </summary>
        Friend Shared Sub SetLabelText165(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign166(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' Fixed3D and FixedSingle differ only in the edge they draw. Neither changes what Text,
        ''' TextAlign or TabIndex do.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle167(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' A control placed across the parent's edge is partly hidden, and the parent does not move
        ''' it back inside.
        ''' </summary>
        Friend Shared Sub SetControlLocation168(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName169(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize170(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex171(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Giving an AutoSize label a MaximumSize with a width makes it wrap long text at that
        ''' width and grow downwards instead.
        ''' </summary>
        Friend Shared Sub SetLabelText172(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' When the text is wider than the label, horizontal alignment stops mattering, and the
        ''' text is clipped or wrapped instead.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign173(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle174(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation175(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName176(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize177(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex178(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText179(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign180(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle181(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation182(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName183(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize184(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex185(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' If the control after the label in tab order cannot take focus, the access key moves on
        ''' to the next control that can.
        ''' </summary>
        Friend Shared Sub SetLabelText186(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign187(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle188(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation189(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName190(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize191(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex192(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText193(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign194(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle195(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub

        Friend Shared Sub SetControlLocation196(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName197(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        ''' <summary>
        ''' A fixed size wide enough for one wording may be too narrow for a longer one, because a
        ''' fixed size does not follow the text.
        ''' </summary>
        Friend Shared Sub SetControlSize198(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex199(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText200(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign201(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' After a border is set, TextAlign works in the smaller area inside it, so MiddleCenter
        ''' centres within the inner area, not within the outer bounds.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle202(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub


        ''' <summary>
        ''' The MarshalAs attribute only takes effect when the argument crosses a COM interop
        ''' boundary. In an ordinary managed call the Font object passes through unchanged. The
        ''' value must be a Font or Nothing; anything else throws InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetControlFont203(ByVal control As System.Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            ' Assigning Nothing clears the control's own font, so it shows the ambient font
            ' inherited from its parent again. A font set here also flows down to child controls
            ' that have no font of their own, and it resizes an AutoSize label to fit its text in
            ' the new font.
            DirectCast(control, Control).Font = DirectCast(value, Font)
        End Sub

        ''' <summary>
        ''' The alpha channel is always 255, so the colour is fully opaque. Each component must lie
        ''' between 0 and 255, or ArgumentException is thrown; values are not clamped. For example,
        ''' (0, 128, 255) gives the packed ARGB value FF0080FF.
        ''' </summary>
        Friend Shared Function CreateColor204(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            ' The result is not a named or known colour. Color equality also compares that state,
            ' so this value does not equal a predefined Color even when all four components match.
            ' Compare the results of ToArgb when only the channels matter.
            Return Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' A control that never had ForeColor set uses its parent's colour. Setting it here pins
        ''' the colour, so later changes to the parent's ForeColor no longer reach this control. A
        ''' disabled label is still drawn greyed whatever this value is.
        ''' </summary>
        Friend Shared Sub SetControlForeColor205(ByVal control As System.Object, ByVal value As System.Drawing.Color)
            ' Assigning Color.Empty removes the pinned colour, so the control follows its parent's
            ' ForeColor again.
            DirectCast(control, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetControlLocation206(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName207(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize208(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex209(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText210(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign211(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle212(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub


        ''' <summary>
        ''' The same rules apply as for SetControlFont203. The attribute has no effect in a managed
        ''' call, the value must be a Font or Nothing, and Nothing restores the inherited font.
        ''' </summary>
        Friend Shared Sub SetControlFont213(ByVal control As System.Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            ' Font is NotInheritable, so the cast succeeds only for a Font itself or for Nothing.
            ' DirectCast turns Nothing into a Nothing Font without throwing.
            DirectCast(control, Control).Font = DirectCast(value, Font)
        End Sub

        ''' <summary>
        ''' As with CreateColor204, the colour is opaque, components outside 0 to 255 throw
        ''' ArgumentException, and the result never equals a predefined named Color.
        ''' </summary>
        Friend Shared Function CreateColor214(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            ' (255, 0, 0) gives FFFF0000 and (0, 0, 0) gives FF000000. A component of 256 or -1
            ' throws instead of wrapping round.
            Return Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' As with SetControlForeColor205, the colour stops following the parent's ForeColor once
        ''' it is set.
        ''' </summary>
        Friend Shared Sub SetControlForeColor215(ByVal control As System.Object, ByVal value As System.Drawing.Color)
            ' If the label's BackColor is the same as the colour given here, the text is still
            ' drawn but cannot be seen.
            DirectCast(control, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetControlLocation216(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName217(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize218(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex219(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' If the font was set before this text, an AutoSize label measures the text in that font.
        ''' Setting the font afterwards makes it measure again.
        ''' </summary>
        Friend Shared Sub SetLabelText220(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign221(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle222(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub


        ''' <summary>
        ''' The same rules apply as for SetControlFont203. The argument must be a Font or Nothing.
        ''' </summary>
        Friend Shared Sub SetControlFont223(ByVal control As System.Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            ' A Font cannot be changed after it is created. To use another size, build a new Font,
            ' for example New Font(oldFont.FontFamily, 12.0F), and pass that here.
            DirectCast(control, Control).Font = DirectCast(value, Font)
        End Sub

        ''' <summary>
        ''' As with CreateColor204, each component is range checked rather than clamped.
        ''' </summary>
        Friend Shared Function CreateColor224(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            ' Nothing is assigned here. The returned colour only reaches a control when it is
            ' passed to a setter such as SetControlForeColor225.
            Return Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' The colour applies only to the control passed in, and its parent and siblings keep their
        ''' own ForeColor.
        ''' </summary>
        Friend Shared Sub SetControlForeColor225(ByVal control As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(control, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetControlLocation226(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName227(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize228(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex229(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText230(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign231(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle232(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub


        ''' <summary>
        ''' The same rules apply as for SetControlFont203. The argument must be a Font or Nothing.
        ''' </summary>
        Friend Shared Sub SetControlFont233(ByVal control As System.Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As System.Object)
            ' A font with a larger size makes text take more room, so a label with AutoSize off
            ' may clip text that fitted before.
            DirectCast(control, Control).Font = DirectCast(value, Font)
        End Sub

        ''' <summary>
        ''' As with CreateColor204, each component is range checked rather than clamped.
        ''' </summary>
        Friend Shared Function CreateColor234(ByVal red As System.Int32, ByVal green As System.Int32, ByVal blue As System.Int32) As System.Drawing.Color
            ' (18, 52, 86) gives the packed value FF123456. Each component becomes two hex digits,
            ' in red, green and blue order, after the FF alpha.
            Return Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' The Color passed in keeps whatever alpha it has. Colours made by CreateColor234 are
        ''' opaque, so the text is drawn solid.
        ''' </summary>
        Friend Shared Sub SetControlForeColor235(ByVal control As System.Object, ByVal value As System.Drawing.Color)
            DirectCast(control, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetControlLocation236(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName237(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize238(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex239(ByVal control As System.Object, ByVal value As System.Int32)
            DirectCast(control, Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText240(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign241(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(control, Label).TextAlign = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle242(ByVal control As System.Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(control, Label).BorderStyle = value
        End Sub


        ''' <summary>
        ''' Location is stored whether this runs before or after Size, and the two together fix the
        ''' final bounds.
        ''' </summary>
        Friend Shared Sub SetControlLocation243(ByVal control As System.Object, ByVal value As System.Drawing.Point)
            DirectCast(control, Control).Location = value
        End Sub

        Friend Shared Sub SetControlName244(ByVal control As System.Object, ByVal value As System.String)
            DirectCast(control, Control).Name = value
        End Sub

        Friend Shared Sub SetControlSize245(ByVal control As System.Object, ByVal value As System.Drawing.Size)
            DirectCast(control, Control).Size = value
        End Sub

        Friend Shared Sub SetControlTabIndex246(ByVal control As System.Object, ByVal value As System.Int32)
            ' Keeping this index just below that of the control the label sits beside lets the
            ' label's access key, if its text has one, send focus there.
            DirectCast(control, Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' The same rules apply as for SetLabelText42. With AutoSize on, this text decides the
        ''' label's final size, not SetControlSize245.
        ''' </summary>
        Friend Shared Sub SetLabelText247(ByVal control As System.Object, ByVal value As System.String)
            ' With AutoSize on, the label grows from its top-left corner, so its Location stays
            ' fixed while the right and bottom edges move.
            DirectCast(control, Label).Text = value
        End Sub

        ''' <summary>
        ''' No border helper follows for this label, so it keeps whatever BorderStyle it already
        ''' has. The vertical part of the alignment still only shows when the label is taller than
        ''' its text.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign248(ByVal control As System.Object, ByVal value As System.Drawing.ContentAlignment)
            ' The alignment is stored even while AutoSize keeps the label tight to its text. It
            ' shows once AutoSize is off and the label has spare room.
            DirectCast(control, Label).TextAlign = value
        End Sub


    End Class

End Class

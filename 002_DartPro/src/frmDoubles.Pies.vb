Imports System.Drawing.Text
Imports System.Drawing.Drawing2D


Partial Public Class frmDoubles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the board state for intScored onto the Graphics of a paint event, so it belongs in a
    ''' Paint handler. The regions and brushes it touches for the current state must already be
    ''' assigned, since FillRegion and FillEllipse throw on a null brush or region.
    ''' </summary>
    Public Sub DrawPies(ByVal e As PaintEventArgs)
        ' The Graphics comes from the paint event, which owns it, so it is not disposed here.
        ' Every fill below lands on this one surface in call order, so a later fill covers an
        ' earlier one wherever the two overlap, and the anti-aliasing set next applies to all of
        ' them.
        Dim g As Graphics = e.Graphics

        ' Anti-aliasing smooths the arcs and the circle. Neighbouring wedges share edges, so their
        ' borders blend instead of showing jagged steps.
        g.SmoothingMode = SmoothingMode.AntiAlias

        ' Value k paints the first k wedges as hit and fills d(k+1) with myNextBrush. Every case
        ' repeats all earlier FillPie calls in the same order, so changing one angle means
        ' changing it in every later case. A value outside 0 to 21 matches no case and paints no
        ' wedges.
        Select Case intScored
            ' At 0 no wedge gets myTextureBrush, so the board underneath stays visible everywhere
            ' except the d1 highlight and whatever the second block paints in the centre circle.
            Case 0
                ' Nothing is hit yet, so only d1 is highlighted.
                g.FillRegion(myNextBrush, d1)
            ' From here on, each case keeps the full wedge list of the case before it and adds one
            ' new FillPie just ahead of its FillRegion. The regions d2 to d20 and dBull are only
            ' read in this method. They are never built or changed here, so they must be set up
            ' elsewhere before the first paint.
            Case 1
                ' Every FillPie shares the box 45,45,368,368, so each wedge has centre (229, 229)
                ' and radius 184. Angles are GDI+ degrees, clockwise from the positive x-axis, and
                ' each wedge spans 18 degrees. This one covers 279 to 297, the first wedge
                ' clockwise from straight up (270).
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                ' The highlight is filled last, so any part of d2 that overlaps a hit wedge shows
                ' myNextBrush on top rather than the texture.
                g.FillRegion(myNextBrush, d2)
            Case 2
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                ' 45 spans 45 to 63 degrees. GDI+ has y growing downward, so positive angles turn
                ' toward the bottom of the screen, and this wedge lies below and to the right of
                ' the centre.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillRegion(myNextBrush, d3)
            Case 3

                ' Each start angle is 9 plus a multiple of 18. For example, 279 = 9 + 15 × 18 and
                ' 45 = 9 + 2 × 18. So every wedge fits exactly one of twenty fixed slots, and no
                ' two wedges partly overlap.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                ' 81 spans 81 to 99 and straddles 90, which is straight down. Its midpoint on the
                ' rim is directly below the centre at (229, 413), since 229 + 184 = 413.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillRegion(myNextBrush, d4)
            Case 4
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                ' 315 spans 315 to 333, up and to the right. The new angles jump around the ring
                ' rather than stepping round it, so the wedge a case adds can sit anywhere on the
                ' circle.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillRegion(myNextBrush, d5)
            Case 5
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                ' 243 spans 243 to 261. That is the slot just counter-clockwise of the one
                ' straddling the top, and the top slot itself is only filled from case 20 on.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillRegion(myNextBrush, d6)
            Case 6
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                ' 351 spans 351 to 369. The sweep wraps past 360, so the wedge covers 351 to 360
                ' and 0 to 9, centred on the positive x-axis to the right of the centre.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillRegion(myNextBrush, d7)
            Case 7

                ' myTextureBrush is named on every FillPie rather than chosen once. Swapping the
                ' brush for hit wedges therefore means editing each call in every case from 1 to
                ' 21.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                ' 117 spans 117 to 135, below and to the left of the centre.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillRegion(myNextBrush, d8)
            Case 8
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                ' 153 spans 153 to 171, the slot just below the one that straddles the left
                ' horizontal.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillRegion(myNextBrush, d9)
            Case 9
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                ' 207 spans 207 to 225. Angles past 180 turn upward on screen, so this wedge sits
                ' above and to the left of the centre.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillRegion(myNextBrush, d10)
            Case 10
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                ' 9 spans 9 to 27, just below the right horizontal. It is the smallest start angle
                ' in the list and the slot clockwise next to the 351 wedge.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillRegion(myNextBrush, d11)
            Case 11
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                ' 171 spans 171 to 189 and straddles 180. Its rim midpoint is directly left of the
                ' centre at (45, 229), since 229 - 184 = 45.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillRegion(myNextBrush, d12)
            Case 12
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                ' 225 spans 225 to 243, up and to the left, next to the 243 slot added at case 5.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillRegion(myNextBrush, d13)
            Case 13
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                ' 333 spans 333 to 351, the slot just above the one straddling the right
                ' horizontal.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillRegion(myNextBrush, d14)
            Case 14
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                ' 189 spans 189 to 207, the slot just above the one straddling the left
                ' horizontal.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillRegion(myNextBrush, d15)
            Case 15
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                ' 27 spans 27 to 45, below and to the right, between the 9 and 45 wedges.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                g.FillRegion(myNextBrush, d16)
            Case 16
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                ' 135 spans 135 to 153, below and to the left.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 135, 18)
                g.FillRegion(myNextBrush, d17)
            Case 17
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 135, 18)
                ' 63 spans 63 to 81, the slot just clockwise before the one straddling straight
                ' down.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 63, 18)
                g.FillRegion(myNextBrush, d18)
            Case 18
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 135, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 63, 18)
                ' 297 spans 297 to 315, the second slot clockwise from the top, right after the
                ' 279 wedge added at case 1.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 297, 18)
                g.FillRegion(myNextBrush, d19)
            Case 19
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 135, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 63, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 297, 18)
                ' 99 spans 99 to 117, just past the bottom slot. After this wedge, only the top
                ' slot from 261 to 279 is still unfilled.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 99, 18)
                g.FillRegion(myNextBrush, d20)
            ' The twenty start angles 9, 27, 45 and so on up to 351 each appear exactly once in
            ' this case's list. So from here on the wedges tile the whole disc of radius 184 with
            ' no gap and no overlap.
            Case 20
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 135, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 63, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 297, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 99, 18)
                ' 261 spans 261 to 279 and straddles 270, straight up, so the top wedge is the
                ' last double in the round. Twenty wedges of 18 degrees close the full 360.
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 261, 18)
                ' At 20 the highlight moves from the doubles to dBull.
                g.FillRegion(myNextBrush, dBull)
            ' Case 21 repeats case 20's twenty wedges but fills no highlight region, so nothing is
            ' marked as the next target. Only the centre circle is added, in the hit brush.
            Case 21
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 279, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 45, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 81, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 315, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 243, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 351, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 117, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 153, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 207, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 9, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 171, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 225, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 333, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 189, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 27, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 135, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 63, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 297, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 99, 18)
                g.FillPie(myTextureBrush, 45, 45, 368, 368, 261, 18)
                ' Case 21 is the finished board: all twenty wedges plus the bull in the hit brush.
                ' The second block then paints the centre again according to chkBull.
                g.FillEllipse(myTextureBrush, 212, 212, 34, 34)
        End Select
        ' This block runs after the wedges so its circle lands on top of their tips, which all
        ' meet at the centre. The box 212,212,34,34 gives centre (229, 229), the same as the
        ' wedges, and radius 17.
        Select Case chkBull.Checked
            ' With the bull unchecked and intScored at 21, this ellipse repeats the one Case 21
            ' already drew with the same brush. The centre is painted twice with identical pixels
            ' and looks the same.
            Case False
                ' With the bull unchecked, the centre is always painted with myTextureBrush,
                ' whatever intScored is. It covers anything the first block drew inside this
                ' circle, including the dBull fill at 20 where the two overlap.
                g.FillEllipse(myTextureBrush, 212, 212, 34, 34)
            ' The inner Select keys on intScored alone. Values 0 to 19 share one brush, whichever
            ' double is highlighted.
            Case True
                Select Case intScored
                    ' Is < 20 also catches negative values. A value above 21 matches no case here,
                    ' so no bull is drawn at all.
                    Case Is < 20
                        ' Before all twenty doubles are hit, the bull is drawn with
                        ' myFinalBullTextureBrush.
                        g.FillEllipse(myFinalBullTextureBrush, 212, 212, 34, 34)
                    ' At 20 every wedge is painted and the bull becomes the next target, drawn
                    ' with myBullTextureBrush.
                    Case 20
                        ' This runs after FillRegion(dBull). Any part of dBull that lies inside
                        ' this 17-pixel circle therefore ends up in myBullTextureBrush instead of
                        ' myNextBrush.
                        g.FillEllipse(myBullTextureBrush, 212, 212, 34, 34)
                    ' At 21 the bull gets the same brush as the hit wedges.
                    Case 21
                        ' The first block's Case 21 already drew this same ellipse with this same
                        ' brush. This call repaints those pixels unchanged, and the bull keeps the
                        ' hit texture at 21 whichever way chkBull is set.
                        g.FillEllipse(myTextureBrush, 212, 212, 34, 34)
                End Select
        End Select

    End Sub

End Class

Imports System.Runtime.InteropServices

''' <summary>
''' Helpers that fade a form, size and centre a picture inside a panel, and let the user pan it with
''' a left drag or zoom it by dragging a rectangle. MakeMovable must run first, because it stores
''' the panel in ownerPnl, and movePicto, Fit, the mouse handlers and Zoom all measure against that
''' one shared field. A mouse press picks either pan mode (Down, LX, LY) or zoom mode (Zooming, Zlx,
''' Zly). Mmove then drags the picture or draws the selection. Mup ends the drag or hands the
''' normalised rectangle to Zoom. Cursors are loaded from embedded resources, and two string helpers
''' split a folder path at its last backslash.
''' </summary>
Module Module1

#Region "Animation"
    ''' <summary>
    ''' Disables the form and steps Opacity from d to Topp by st, calling DoEvents on each step so
    ''' the form repaints and the title shows the current value. It then re-enables the form and
    ''' sets its visibility to Show. A Nothing form does nothing.
    ''' </summary>
    Public Sub ShowForm(ByVal frm As Form, ByVal Show As Boolean)
        If frm Is Nothing Then
            Exit Sub
        End If
        Dim Topp As Integer
        Dim i As Object
        Dim d As Integer
        Dim st As Integer
        'fade in
        If Show Then
            d = 1
            Topp = 100
            st = 1
        Else
            'fade out
            d = 100
            Topp = 1
            st = -1
        End If
        frm.Enabled = False
        frm.Opacity = d
        frm.Refresh()
        For i = d To Topp Step st
            Application.DoEvents()
            frm.Opacity = i
            frm.Refresh()
            frm.Text = frm.Opacity
        Next
        frm.Enabled = True
        frm.Opacity = 100
        frm.Visible = Show
    End Sub
#End Region

#Region "Adjust picture in pict"
    ''' <summary>
    ''' Scales the picture so the image fills the panel width (or height) less 20 pixels, keeping
    ''' its aspect. Example: a 1200-wide image in a 420-wide panel gives d = 1200/400 = 3, so the
    ''' picture becomes 400 wide and a third of the image height. Needs MakeMovable to have set
    ''' ownerPnl.
    ''' </summary>
    Public Sub Fit(ByVal Pic As PictureBox, ByVal Pnl As Panel, Optional ByVal FitW As Boolean = True)
        Pic.SizeMode = PictureBoxSizeMode.StretchImage
        Dim d As Double
        If FitW Then
            d = Pic.Image.Width / (Pnl.Width - 20)
            Pic.Width = (Pic.Image.Width / d)
            Pic.Height = (Pic.Image.Height / d)
            movePicto(Pic, (Pnl.Width - Pic.Width) / 2, 0)
        Else
            d = Pic.Image.Height / (Pnl.Height - 20)
            Pic.Width = Pic.Image.Width / d
            Pic.Height = Pic.Image.Height / d
            movePicto(Pic, 0, (Pnl.Height - Pic.Height) / 2)
        End If
    End Sub

    Function GetImageFormat(ByVal e As String) As Imaging.ImageFormat
        Dim ex As String
        ' The last four characters are used, so ".jpeg" matches as "jpeg". Any other ending shows
        ' an error box and returns Nothing.
        ex = Right(e.ToLower, 4)
        If ex = ".bmp" Then
            Return Drawing.Imaging.ImageFormat.Bmp
        ElseIf ex = ".gif" Then
            Return Drawing.Imaging.ImageFormat.Gif
        ElseIf ex = ".tif" Then
            Return Drawing.Imaging.ImageFormat.Tiff
        ElseIf ex = ".png" Then
            Return Drawing.Imaging.ImageFormat.Png
        ElseIf ex = ".jpg" OrElse ex = "jpeg" Then
            Return Drawing.Imaging.ImageFormat.Jpeg
        ElseIf ex = ".ico" Then
            Return Drawing.Imaging.ImageFormat.Icon
        Else : MsgBox("Format not valid!!!", MsgBoxStyle.Critical, "Error")
        End If
    End Function

    Public Sub Pic2Pic(ByVal Pic As PictureBox, ByVal Pnl As Panel, _
    Optional ByVal FitSmall As Boolean = True, Optional ByVal FitBig As Boolean = True, Optional ByVal Border_Size As Double = 0)
        If Pic.Image Is Nothing Then
            Exit Sub
        End If
        Dim ip As New imageposition
        ' The choice depends on the image's own pixel size, not the control's current size. FitBig
        ' and FitSmall decide whether that case is scaled with "keepratio" or shown at natural
        ' size and centred.
        If isBigger(Pic, Pnl, True) Then
            If FitBig Then
                ip.SetPosition(Pnl, Pic, "keepratio")
            Else
                Pic.SizeMode = PictureBoxSizeMode.AutoSize
                Move2Center(Pic, Pnl)
            End If
        Else
            If FitSmall Then
                ip.SetPosition(Pnl, Pic, "keepratio")
            Else
                Pic.SizeMode = PictureBoxSizeMode.AutoSize
                Move2Center(Pic, Pnl)
            End If
        End If
        ' A Border_Size above 1 shrinks both sides by that divisor and centres again, leaving a
        ' margin round the picture.
        If Border_Size > 1 Then
            Pic.Width /= Border_Size
            Pic.Height /= Border_Size
            Move2Center(Pic, Pnl)
        End If

    End Sub

''' <summary>
''' The gradient runs diagonally from (0,0) to (W,H), light to dark system colours. The caller owns
''' the returned brush and should dispose it.
''' </summary>
Function GetBrush(ByVal W As Single, ByVal H As Single) As Brush
    Dim p1 As New Point(0, 0)
    Dim p2 As New Point(CInt(W), CInt(H))

    Return New Drawing2D.LinearGradientBrush(p1, p2, SystemColors.ControlLight, SystemColors.ControlDark)
End Function
#End Region

#Region "Move pict"
    ''' <summary>
    ''' If either dimension exceeds the panel's, the picture counts as bigger. compare_Image picks
    ''' whether the image's pixel size or the control's size is tested.
    ''' </summary>
    Function isBigger(ByVal pic As PictureBox, ByVal pnl As Panel, ByVal compare_Image As Boolean) As Boolean
        If compare_Image Then
            If pic.Image.Width > pnl.Width Or pic.Image.Height > pnl.Height Then
                Return True
            Else
                Return False
            End If
        Else
            If pic.Width > pnl.Width Or pic.Height > pnl.Height Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' The arguments are late-bound Objects, but SetCur at the end needs a PictureBox and a Panel
    ''' at run time. With Inborder, negative offsets are clamped to 0, so an oversized picture
    ''' aligns top-left instead of being centred off-screen.
    ''' </summary>
    Public Sub Move2Center(ByVal Pic1 As Object, ByVal Pic2 As Object, Optional ByVal Inborder As Boolean = True)
        Dim src1, src2 As Integer
        src1 = (Pic2.Width - Pic1.Width) / 2
        src2 = (Pic2.Height - Pic1.Height) / 2
        If Inborder Then
            If src1 < 0 Then src1 = 0
            If src2 < 0 Then src2 = 0
        End If
        Pic1.Left = src1
        Pic1.Top = src2
        SetCur(Pic1, Pic2)
    End Sub

    Public Function SetCur(ByVal pic As PictureBox, ByVal pnl As Panel)
        ' The embedded h.cur cursor appears only when the control is larger than the panel,
        ' marking that it can be dragged.
        If Not isBigger(pic, pnl, False) Then pic.Cursor = Cursors.Default Else Set_Cur(pic, "h.cur")
    End Function
#End Region

#Region "GetFolderName"
    ''' <summary>
    ''' Drops one trailing backslash and returns the last segment, so "C:\a\b\" gives "b". Any error
    ''' gives "".
    ''' </summary>
    Function GetSlash(ByVal Txt As String) As String
        Dim sp() As Object
        Try
            If Microsoft.VisualBasic.Right(Txt, 1) = "\" Then Txt = Microsoft.VisualBasic.Left(Txt, Len(Txt) - 1)
            sp = Split(Txt, "\", -1, CompareMethod.Text)
            Return sp(sp.Length - 1)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Joins every segment but the last, so "C:\a\b" gives "C:\a". With no backslash, v stays
    ''' empty, Left gets a negative length and throws, and "" is returned.
    ''' </summary>
    Function GetBeforeSlash(ByVal Txt As String) As String
        Dim sp() As String
        Dim i As Object
        Dim v As String
        Try
            If Microsoft.VisualBasic.Right(Txt, 1) = "\" Then Txt = Microsoft.VisualBasic.Left(Txt, Len(Txt) - 1)
            sp = Split(Txt, "\", -1, CompareMethod.Text)
            For i = 0 To sp.Length - 2
                v &= sp(i) & "\"
            Next
            Return Microsoft.VisualBasic.Left(v, Len(v) - 1)
        Catch
            Return ""
        End Try
    End Function
#End Region

#Region "Move with mouse"
    Dim LX As Integer
    Dim LY As Integer
    Dim Down As Boolean
    Dim ownerPnl As Panel
    Dim Zooming As Boolean
    Dim Zlx, Zly As Integer
    ''' <summary>
    ''' ownerPnl is a single module field, so the latest call sets the panel for every picture
    ''' already hooked up.
    ''' </summary>
    Public Sub MakeMovable(ByVal pic As PictureBox, ByVal pnl As Panel)
        ownerPnl = pnl
        AddHandler pic.MouseDown, AddressOf Mdown
        AddHandler pic.MouseMove, AddressOf Mmove
        AddHandler pic.MouseUp, AddressOf Mup
    End Sub

    Private Sub Mdown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Zoom mode starts when the picture already fits the panel or Shift is held. Otherwise only a
        ' left press starts a pan, recording the grab point within the picture.
        If Not isBigger(sender, ownerPnl, False) Or (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            Zooming = True
            Set_Cur(sender, "Zoom.cur")
            Zlx = e.X
            Zly = e.Y
        Else
            If e.Button <> Windows.Forms.MouseButtons.Left Or Not isBigger(sender, ownerPnl, False) Then
                Exit Sub
            End If
            Set_Cur(sender, "h2.cur")
            Down = True
            LX = e.X
            LY = e.Y
        End If
    End Sub

    Private Sub Mup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Zooming Then
            Dim r As New Rectangle
            r = GetR(e)
            Zoom(sender, r)
        Else
            If isBigger(sender, ownerPnl, False) Then
                Set_Cur(sender, "h.cur")
            Else
                sender.Cursor = Cursors.Default
            End If
            Down = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a rectangle from the zoom anchor to the current point, whatever the drag direction.
    ''' Example: anchor (100,80) and mouse (40,120) give x=40, width 60, y=80, height 40.
    ''' </summary>
    Private Function GetR(ByVal e As System.Windows.Forms.MouseEventArgs) As Rectangle
        Dim wi, h, x, y As Single
        If e.X >= Zlx Then
            x = Zlx
            wi = e.X - Zlx
        Else
            x = e.X
            wi = Zlx - e.X
        End If
        If e.Y >= Zly Then
            y = Zly
            h = e.Y - Zly
        Else
            y = e.Y
            h = Zly - e.Y
        End If

        Return New Rectangle(x, y, wi, h)
    End Function

    Private Sub Mmove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Zooming Then
            Down = False
            Dim g As Graphics = sender.CreateGraphics
            Dim N As New Pen(Color.Black, 1)
            Dim r As New Rectangle
            r = GetR(e)
            ' Refresh first wipes the previous outline. The rectangle is then drawn black, and
            ' white dash-dot over it, so it shows on both light and dark images.
            sender.Refresh()
            g.DrawRectangle(N, r)
            N.Color = Color.White
            N.Width = 1.2
            N.DashStyle = Drawing2D.DashStyle.DashDot
            g.DrawRectangle(N, r)
            g.Dispose()
            N.Dispose()
        Else
            If Down Then
                ' e.X is relative to the picture, which moves with the drag. Adding the change
                ' from the grab point to the current Left keeps the same pixel under the cursor.
                Dim newx As Integer = sender.left + e.X - LX
                Dim newy As Integer = sender.top + e.Y - LY
                movePicto(sender, newx, newy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An oversized picture is clamped so that no panel background shows. With panel 400 and
    ''' picture 1000: NewX -300 stays, NewX -700 becomes -600, and NewX 50 becomes 0. A smaller
    ''' picture is always centred on that axis.
    ''' </summary>
    Public Sub movePicto(ByVal pic As PictureBox, ByVal NewX As Single, ByVal NewY As Single)
        If pic.Width > ownerPnl.Width Then
            If NewX + pic.Width > ownerPnl.Width And NewX < 0 Then
                pic.Left = NewX
            ElseIf NewX < 0 Then
                pic.Left = ownerPnl.Width - pic.Width
            Else
                pic.Left = 0
            End If
        Else : pic.Left = (ownerPnl.Width - pic.Width) / 2
        End If
        If pic.Height > ownerPnl.Height Then
            If NewY + pic.Height > ownerPnl.Height And NewY < 0 Then
                pic.Top = NewY
            ElseIf NewY < 0 Then
                pic.Top = ownerPnl.Height - pic.Height
            Else
                pic.Top = 0
            End If
        Else
            pic.Top = (ownerPnl.Height - pic.Height) / 2
        End If
    End Sub

    Public Sub Set_Cur(ByVal obj As Object, ByVal Res As String)
        ' The resource name is "DirF." followed by the file name given.
        obj.Cursor = New Cursor(GetEmbeddedResource("DirF." & Res))
    End Sub

    Public Function GetEmbeddedResource(ByVal strname As String) As System.IO.Stream
        Return Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strname)
    End Function

#End Region

#Region "Zoom by rectengle"
    ''' <summary>
    ''' The scale is taken from the longer side of the selection. It is then lowered in 0.5 steps
    ''' until both new sides are under 15000. Example: an 800x600 picture and a 200x100 selection
    ''' give 4, so the size becomes 3200x2400 and the offset is the selection's corner times 4. An
    ''' empty selection divides by zero into infinity and stops at the 40 limit. Errors are
    ''' swallowed, and the cursor is still refreshed.
    ''' </summary>
    Public Sub Zoom(ByVal Sender As PictureBox, ByVal R As Rectangle)
        Zooming = False
        Try
            Dim l, t, Zfactor As Single
            If R.Width > R.Height Then
                Zfactor = Sender.Width / R.Width
            Else
                Zfactor = Sender.Height / R.Height
            End If

            If Zfactor > 40 Then Exit Try
            Do
                l = Sender.Width * Zfactor
                t = Sender.Height * Zfactor
                Zfactor -= 0.5
            Loop Until l < 15000 And t < 15000
            Sender.Width = l
            Sender.Height = t
            movePicto(Sender, -(R.Left * (Zfactor + 0.5)), -(R.Top * (Zfactor + 0.5)))
        Catch : End Try
        SetCur(Sender, ownerPnl)
    End Sub
#End Region


End Module

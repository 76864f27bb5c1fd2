Imports System.Windows.Forms

Public Class imageposition
    Public Sub New()
       
    End Sub

    ''' <summary>
    ''' Sizes and places the picture box inside the panel according to Param, which is compared
    ''' case-insensitively and defaults to "keepratio". Any other value leaves the size unchanged
    ''' and moves the box to 0,0. The empty Catch swallows every exception, such as when no image is
    ''' loaded, so the box may be left half-adjusted.
    ''' </summary>
    Public Sub SetPosition(ByVal picPanel As Panel, ByVal picResim As PictureBox, Optional ByVal Param As String = "keepratio")
        Dim resimWidth, resimHeight As Integer
        Dim left, top As Integer
        Try
            resimWidth = picResim.Image.Width
            resimHeight = picResim.Image.Height

            ' Aspect ratio as width over height; an 800x600 image gives 1.333.
            Dim Orien As Double = resimWidth / resimHeight

            Dim panelWidth As Integer = picPanel.Width
            Dim panelHeight As Integer = picPanel.Height

            Dim width As Integer
            Dim height As Integer

            Select Case LCase(Param)
                Case "normal"

                    picPanel.AutoScroll = True
                    picResim.Width = resimWidth
                    picResim.Height = resimHeight

                    picResim.SizeMode = PictureBoxSizeMode.Normal

                    ' All four checks use strict comparisons, so a picture exactly as wide or as
                    ' tall as the panel matches none of them and stays at 0,0.
                    If picResim.Width > picPanel.Width And picResim.Height > picPanel.Height Then
                        left = 0 : top = 0
                    End If

                    ' Wider but shorter than the panel: the box is pinned left and centred
                    ' vertically. A 300-high picture in a 400-high panel gets top 50.
                    If picResim.Width > picPanel.Width And picResim.Height < picPanel.Height Then
                        left = 0
                        height = picResim.Height
                        top = CInt((panelHeight - height) / 2)
                    End If

                    If picResim.Width < picPanel.Width And picResim.Height > picPanel.Height Then
                        top = 0
                        width = picResim.Width
                        left = CInt((panelWidth - width) / 2)
                    End If

                    If picResim.Width < picPanel.Width And picResim.Height < picPanel.Height Then
                        width = picResim.Width
                        height = picResim.Height
                        left = CInt((panelWidth - width) / 2)
                        top = CInt((panelHeight - height) / 2)
                    End If

                ' Stretches the box to the panel's full size, so the image's proportions are not
                ' kept.
                Case "fit"
                    picResim.Width = panelWidth
                    picResim.Height = panelHeight
                    picResim.SizeMode = PictureBoxSizeMode.StretchImage
                    left = 0
                    top = 0

                Case "center"
                    picResim.Width = resimWidth
                    picResim.Height = resimHeight
                    picResim.SizeMode = PictureBoxSizeMode.CenterImage
                    width = picResim.Width
                    height = picResim.Height
                    ' When the image is larger than the panel, these offsets go negative, so the
                    ' box overhangs the panel equally on both sides.
                    left = CInt((panelWidth - width) / 2)
                    top = CInt((panelHeight - height) / 2)

                Case "keepratio"

                    ' Fills the panel along the image's longer side, then shrinks if the other
                    ' side overflows. For example, an 800x600 image in a 400x200 panel first
                    ' becomes 400x300; because that is too tall, it becomes 267x200, with left
                    ' CInt(66.5)=66.
                    If resimWidth >= resimHeight Then
                        picResim.Width = panelWidth
                        picResim.Height = CInt(picResim.Width / Orien)
                        If picResim.Height > panelHeight Then
                            picResim.Height = panelHeight
                            picResim.Width = CInt(picResim.Height * Orien)
                        End If
                    Else
                        picResim.Height = panelHeight
                        picResim.Width = CInt(picResim.Height * Orien)
                        If picResim.Width > panelWidth Then
                            picResim.Width = panelWidth
                            picResim.Height = CInt(picResim.Width / Orien)
                        End If
                    End If

                    ' StretchImage keeps the proportions here because the box already has the
                    ' image's ratio.
                    picResim.SizeMode = PictureBoxSizeMode.StretchImage
                    width = picResim.Width
                    height = picResim.Height
                    left = CInt((panelWidth - width) / 2)
                    top = CInt((panelHeight - height) / 2)
            End Select

            ' Left and top stay zero for any branch that does not set them.
            picResim.Left = left
            picResim.Top = top
            picResim.Visible = True
        Catch

        End Try


    End Sub

End Class

Public Class Imageposition

    ''' <summary>
    ''' Scales picResim to fit inside picPanel at the image's aspect ratio, then centres it. Any
    ''' failure, such as a missing image, is swallowed.
    ''' </summary>
    Public Sub SetPosition(picPanel As Panel, picResim As PictureBox)
        '이미지의 비율로 picResim.SizeMode = 1로 설정되어있어야 함.
        '그렇친구않으면 무의미
        Try
            Dim picwidth, picheight, imgwidth, imgheight As Integer
            Dim oran As Double
            Dim panelwidth, panelheight As Integer
            imgwidth = picResim.Image.Width
            imgheight = picResim.Image.Height
            oran = imgwidth / imgheight 'Resmin ideal oranlarını buluyoruz.
            'Resim küçük yada büyük olsun biz sığdırdığımız alanın oranını dikkate alıyoruz.
            panelwidth = picPanel.Width
            panelheight = picPanel.Height
            ' Tall images fit the panel height first, others the width; the other side is then
            ' clamped if it still overflows.
            If imgwidth < imgheight Then
                'Boyutların küçük olduğu tarafı ayarladığım panelBox'ın buyuk olan tarafına referans alalım ki uzamasın.
                'Buyutmece yapalım
                picResim.Height = panelheight
                ' Image 300x600 (ratio 0.5) in a 400x200 panel: height 200, width 100.
                picResim.Width = CInt(picResim.Height * oran)
                If picResim.Width > panelwidth Then
                    'eğer genişlik panelden daha büyükse o zaman genişliği referans alalım.
                    picResim.Width = panelwidth
                    picResim.Height = CInt(picResim.Width / oran)
                End If
            Else
                'Buyutmece yapalım
                picResim.Width = panelwidth
                picResim.Height = CInt(picResim.Width / oran)
                If picResim.Height > panelheight Then
                    'eğer yükseklik panelden daha büyükse o zaman yüksekliği referans alalım.
                    picResim.Height = panelheight
                    picResim.Width = CInt(picResim.Height * oran)
                End If
            End If

            ' Stretch is safe because the box already has the image's ratio.
            picResim.SizeMode = PictureBoxSizeMode.StretchImage
            'Şimdi yeni kısmın ortalanmasına geçelim.
            picwidth = picResim.Width
            picheight = picResim.Height
            Dim x, y As Integer
            ' Left and Top are in the parent's coordinates, so this centres within picPanel only
            ' when picPanel is the parent. Panel 400, picture 100: x = 150.
            x = CInt((panelwidth - picwidth) / 2.0)
            y = CInt((panelheight - picheight) / 2.0)
            picResim.Left = x
            picResim.Top = y

            picResim.Visible = True
        Catch
            'kuç kalsın
        End Try
    End Sub
End Class

' Displays the shared 圖片傳遞 image scaled to fit the box, with four buttons that rotate or mirror
' it. RotateFlip changes the bitmap itself, and the box holds the same Image object, so each turn
' or flip also shows in 圖片傳遞.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Namespace RALSATEC
Public Class 圖片放大視窗

    Private Sub 圖片放大視窗_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = 圖片傳遞
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 順時鐘90度旋轉_bt_Click(sender As Object, e As EventArgs) Handles 順時鐘90度旋轉_bt.Click
        'System.Drawing.RotateFlipType.Rotate90FlipNone 順時鐘90°旋轉
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' RotateFlip changes the pixels without notifying the PictureBox, so a redraw is forced
        ' here.
        PictureBox1.Refresh() '更新圖像2
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 逆時鐘90度旋轉_bt_Click(sender As Object, e As EventArgs) Handles 逆時鐘90度旋轉_bt.Click
        ' Rotating 270° clockwise equals 90° counter-clockwise. A 400×300 image becomes 300×400,
        ' and Zoom refits it.
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        PictureBox1.Refresh() '更新圖像2
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub


    Private Sub 水平翻轉_bt_Click(sender As Object, e As EventArgs) Handles 水平翻轉_bt.Click
        ' Mirrors the image left to right.
        PictureBox1.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
        PictureBox1.Refresh() '更新圖像2
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 垂直翻轉_bt_Click(sender As Object, e As EventArgs) Handles 垂直翻轉_bt.Click
        ' Mirrors the image top to bottom.
        PictureBox1.Image.RotateFlip(RotateFlipType.RotateNoneFlipY)
        PictureBox1.Refresh() '更新圖像2
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub
End Class
End Namespace

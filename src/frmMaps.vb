' Shows a static map image with a blue marker at a stored "lat,lon" position by pointing a
' WebBrowser control at an image URL. UpdatePosition stores a new position and navigates, but only
' while the form is visible. The OK button redraws the map from the stored position and zoom.
' Cancel and user closes hide the form rather than dispose it, so the stored position survives
' between showings. After each navigation the browser control is resized to the loaded page's
' scroll size.
Option Explicit On
Option Strict On

Imports System.Diagnostics

Public Class frmMaps

    ''' <summary>
    ''' Used as the marker until UpdatePosition accepts a new position.
    ''' </summary>
    Private mstrPosition As String = "+38.3043,+138.88244"
    ''' <summary>
    ''' Formatted with "0", so it enters the URL as a whole number, e.g. zoom=8.
    ''' </summary>
    Private mintZoom As Integer = 8

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'OKボタンクリック
        UpdateMap()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        'キャンセル
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub frmMaps_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are turned into a hide; other close reasons still close the form.
        If e.CloseReason = CloseReason.UserClosing Then
            'クローズではなく、隠す
            Hide()
            e.Cancel = True
        End If
    End Sub

    Private Sub frmMaps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub UpdatePosition(ByVal strPos As String)
        ' Hidden forms and blank or comma-only input are ignored, e.g. " , " trims to "" and the
        ' previous position stays.
        If Visible AndAlso strPos IsNot Nothing AndAlso strPos.Trim().Trim(","c).Length > 0 Then
            'ok
        Else
            Exit Sub
        End If
        ' Kept trimmed so a later OK click redraws the same marker.
        mstrPosition = strPos.Trim()
        Try
            ' Navigation errors are caught and ignored, leaving the current map shown.
            WebBrowser1.Navigate("http://maps.google.com/maps/api/staticmap?zoom=" & mintZoom.ToString("0") & "&size=640x640&markers=color:blue%7C" & mstrPosition & "&sensor=false")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateMap()
        Try
            WebBrowser1.Navigate("http://maps.google.com/maps/api/staticmap?zoom=" & mintZoom.ToString("0") & "&size=640x640&markers=color:blue%7C" & mstrPosition & "&sensor=false")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmMaps_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'おまじない
        WebBrowser1.Navigate("")
    End Sub

    Private Sub WebBrowser1_MarginChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.MarginChanged

    End Sub

    Private Sub WebBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        ' A page whose body is not parsed yet, or a failed navigation, has nothing to size to.
        If WebBrowser1.Document Is Nothing OrElse WebBrowser1.Document.Body Is Nothing Then Exit Sub
        Debug.Print(CStr(WebBrowser1.Document.Body.ClientRectangle.Width))
        ' Matches the control to the page's full scroll size, so the whole image fits.
        WebBrowser1.Width = WebBrowser1.Document.Body.ScrollRectangle.Width
        WebBrowser1.Height = WebBrowser1.Document.Body.ScrollRectangle.Height
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating

    End Sub
End Class

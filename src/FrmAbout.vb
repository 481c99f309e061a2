Option Strict Off
Option Explicit On

''' <summary>
''' About window: any click on the form, the logo or a plain label closes it, and so does Escape;
''' only the three links act on a click.
''' </summary>
Public Class FrmAbout
    '====================================================
    ' {Declarations
    '====================================================
    '========{Windows API
    ' None
    '========{Delegates
    ' None
    '========{Constants
    ' None
    '========{Enums
    ' None
    '========{Structures
    ' None
    '========{Classes
    ' None
    '========{Variables
    ' None
    ' }
    '====================================================
    ' {Methods
    '====================================================
    Private Sub FrmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        '{----Summary
        'Close this form
        '----}

        Me.Close()
    End Sub
    ''' <summary>
    ''' The link labels can hold focus, so Escape reaches this handler through KeyPreview, which is
    ''' set in the designer.
    ''' </summary>
    Private Sub FrmAbout_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '{----Summary
        'Allows the user to press escape to close the window
        '----}

        'We must have the keyPreview set to true to read keyPressed
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            'User pressed escape, close this window
            Me.Close()
        End If
    End Sub
    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '{----Summary
        'Display the versions info
        '----}

        If wndMain.TopMost Then
            ' Follow the main window's TopMost so that this window cannot open behind it.
            Me.TopMost = True
        End If

        lblVersion.Text = "Version " & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
        lblBuild.Text = "Build #" & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart

        If bLite Then
            lblEdition.Text = "Lite Edition"
        Else
            lblEdition.Text = "Full Edition"
        End If

        ' A non-empty test tag is added after the version, e.g. "Version 3.2 - beta".
        If strTestInfo <> "" Then
            lblVersion.Text = lblVersion.Text & " - " & strTestInfo
        End If

        ' A splash form is created only to borrow its image and is disposed straight away. picLogo
        ' auto-sizes, so this image's height sets where the Paint shading starts.
        Dim frmTmp As New FrmSplash
        Me.picLogo.Image = frmTmp.picSplash.Image
        frmTmp.Dispose()

    End Sub
    Private Sub llWebsite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWebsite.LinkClicked
        '{----Summary
        'Send the user to our website
        '----}

        Me.Close()

        ' The address is fixed here and not read from the label, so changing the label text alone
        ' does not change where the link goes.
        Call windows_OpenWebsite("http://www.vendor.example/")
    End Sub
    Private Sub llEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEmail.LinkClicked
        '{----Summary
        'Open email client
        '----}

        Me.Close()

        ' The recipient is the label text, so editing llEmail changes where mail is sent.
        windows_OpenEmail(Me.llEmail.Text, "fsLock")
    End Sub
    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click
        '{----Summary
        'Close this form - Don't click on icon and then try send to Paint!!!
        '----}

        Me.Close()
    End Sub
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        '{----Summary
        'Close this form
        '----}

        Me.Close()
    End Sub
    Private Sub lblVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVersion.Click
        '{----Summary
        'Close form
        '----}

        Me.Close()
    End Sub
    Private Sub lblBuild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuild.Click
        '{----Summary
        'Close form
        '----}

        Me.Close()
    End Sub
    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        '{----Summary
        'Close form
        '----}

        Me.Close()
    End Sub
    Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click
        '{----Summary
        'Close form
        '----}

        Me.Close()
    End Sub
    Private Sub Label7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        '{----Summary
        'Close form
        '----}

        Me.Close()
    End Sub
    Private Sub llfsLock_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llfsLock.LinkClicked
        '{----Summary
        'Go to fsLock website
        '----}

        Me.Close()

        Call windows_OpenWebsite("http://www.lockapp.example/")
    End Sub
    Private Sub FrmAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        '{----Summary
        'We want our window to do a gradient paint, but trap it if error occurs (probably a paint problem)
        '----}
        Try
            ' A minimized window has no client area worth shading, so painting is skipped.
            If Me.WindowState <> FormWindowState.Minimized Then
                'Shade the background
                Dim myRectangle As New Rectangle(0, picLogo.Height + 16, Me.Width, CInt(Me.Height + (Me.Height / 2)))
                ' The start colour matches BackColor, so there is no seam at the top edge. The
                ' rectangle starts 16 pixels below the logo (86 + 16 = 102 for an 86-pixel logo)
                ' and is 1.5 times the form height, so the visible part never reaches full
                ' DarkBlue.
                Dim lgBrush As New Drawing2D.LinearGradientBrush(myRectangle, System.Drawing.Color.LightSkyBlue, System.Drawing.Color.DarkBlue, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(lgBrush, myRectangle)
                lgBrush.Dispose()
            End If
        Catch ex As Exception
            'Ignore any error, just don't paint it
        End Try
    End Sub
    ' }

End Class

' Both routines check for updates by downloading a one-line version file into the common
' application data folder and comparing it with the running product version. If the online version
' is newer, they fill the update form, show it with Form1 as owner, delete the downloaded file and
' raise a desktop alert. If no network is available or the download throws a WebException, they
' return without any message.
Imports DevComponents.DotNetBar.Controls

Module Module1
    Public Sub Updatepruefung_manuell()

        '#####################################################################
        'Aktuelle Versionsnummer prüfen und ggf auf QR-Code hinweisen
        '#####################################################################
        Dim onlineVersion As String
        If My.Computer.Network.IsAvailable Then 'Prüfen ob das Netzwerk verfügbar ist.
            ' The overwrite flag replaces a download that an interrupted check left behind; both
            ' branches below still delete it after reading.
            Try
                ' Empty user name and password, no progress dialog, and a timeout of 100000
                ' milliseconds (100 seconds).
                My.Computer.Network.DownloadFile("http://www.updates.example/update/passwort.ini", Application.CommonAppDataPath & "passwort.ini", "", "", False, 100000, True)
            Catch ex As Net.WebException
                ' Only web errors are caught here, so the check ends silently when the server
                ' cannot be reached.
                Exit Sub 'Server nicht erreichbar
            End Try

            onlineVersion = My.Computer.FileSystem.ReadAllText(Application.CommonAppDataPath & "passwort.ini")

            ' The comparison goes field by field, so 1.10.0 counts as newer than 1.9.0, which a
            ' plain text comparison would get wrong.
            If New Version(onlineVersion) > New Version(Application.ProductVersion) Then
                ' The label uses DotNetBar text markup, so the online version appears large and in
                ' red.
                frmAutoUpdate.lblOnline.Text = "<b><font size=""+10""><font color=""#B02B2C"">" & onlineVersion & "</font></font></b>"
                frmAutoUpdate.Show(Form1)
                ' The file is deleted here too, as in the other branch.
                Kill(Application.CommonAppDataPath & "passwort.ini")

                ' The alert settings are set each time before Show, so every alert opens top right
                ' and closes after ten seconds.
                DesktopAlert.AlertPosition = eAlertPosition.TopRight
                DesktopAlert.AlertColor = eDesktopAlertColor.Graphite
                DesktopAlert.AutoCloseTimeOut = 10 '10 Sekunden Anzeige
                DesktopAlert.TextMarkupEnabled = True
                DesktopAlert.Show("Es ist eine neue Version verfügbar. Bitte aktualisieren Sie die Software <b>QR-Code Creator</b>.", My.Resources.NewUpdate)
            Else
                Kill(Application.CommonAppDataPath & "passwort.ini")

                ' Only the manual check confirms that no update exists.
                DevComponents.DotNetBar.MessageBoxEx.Show("Sie verwenden die aktuellste Version.", "Kein Update verfügbar", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If


    End Sub
    ''' <summary>
    ''' Same flow as the manual check, except that it gives no message when the version is current,
    ''' which suits a check without user request.
    ''' </summary>
    Public Sub Updatepruefung()

        '#####################################################################
        'Aktuelle Versionsnummer prüfen und ggf auf QR-Code hinweisen
        '#####################################################################
        Dim onlineVersion As String
        If My.Computer.Network.IsAvailable Then 'Prüfen ob das Netzwerk verfügbar ist.
            Try
                My.Computer.Network.DownloadFile("http://www.updates.example/update/passwort.ini", Application.CommonAppDataPath & "passwort.ini", "", "", False, 100000, True)
            Catch ex As Net.WebException
                Exit Sub 'Server nicht erreichbar
            End Try

            onlineVersion = My.Computer.FileSystem.ReadAllText(Application.CommonAppDataPath & "passwort.ini")

            If New Version(onlineVersion) > New Version(Application.ProductVersion) Then
                frmAutoUpdate.lblOnline.Text = "<b><font size=""+10""><font color=""#B02B2C"">" & onlineVersion & "</font></font></b>"
                frmAutoUpdate.Show(Form1)
                Kill(Application.CommonAppDataPath & "passwort.ini")

                DesktopAlert.AlertPosition = eAlertPosition.TopRight
                DesktopAlert.AlertColor = eDesktopAlertColor.Graphite
                DesktopAlert.AutoCloseTimeOut = 10 '10 Sekunden Anzeige
                DesktopAlert.TextMarkupEnabled = True
                DesktopAlert.Show("Es ist eine neue Version verfügbar. Bitte aktualisieren Sie die Software <b>QR-Code Creator</b>.", My.Resources.NewUpdate)
            Else
                Kill(Application.CommonAppDataPath & "passwort.ini")
                Exit Sub
            End If
        End If


    End Sub
End Module

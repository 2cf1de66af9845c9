''' <summary>
''' Checks and records serial numbers for the evaluation dialog. isValidSerial splits a serial on
''' dashes, computes an HMAC-SHA256 over its first two parts under encryptionKey, and compares the
''' first eight hash bytes, written as hex, with the third part. checkSerialNumber runs the same
''' test on the serial stored in the user's application-data folder. The Register button writes that
''' file only after the serial passes. The public fields are read by every check, so set them before
''' the dialog is used.
''' </summary>
Public Class evalForm

    ''' <summary>
    ''' Opened by the Buy button through Process.Start.
    ''' </summary>
    Public purchaseUrl As String
    ''' <summary>
    ''' The HMAC key; a serial passes only if its code was made under this same key.
    ''' </summary>
    Public encryptionKey As String
    ''' <summary>
    ''' Must equal the first dash-separated part of a serial.
    ''' </summary>
    Public appPartIdent As String

    ' The serial number registered on this computer.
    Private serialFile As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "serial.txt")

    ''' <summary>
    ''' False when there is no serial file; otherwise the file's trimmed text must pass
    ''' isValidSerial.
    ''' </summary>
    Public Function checkSerialNumber() As Boolean
        Return IO.File.Exists(serialFile) AndAlso isValidSerial(IO.File.ReadAllText(serialFile).Trim)
    End Function

    ''' <summary>
    ''' A serial number reads appPartIdent-id-code, where code is the first 16 hex digits of the
    ''' HMAC-SHA256 of "appPartIdent-id" under encryptionKey.
    ''' </summary>
    Public Function isValidSerial(ByVal serial As String) As Boolean
        Dim parts() As String = serial.Split("-"c)
        ' Exactly three parts are required, so an id that itself holds a dash fails;
        ' "SS-1001-0011223344556677" splits into SS, 1001 and the code.
        If parts.Length <> 3 OrElse parts(0) <> appPartIdent OrElse parts(1) = "" Then Return False

        Using hmac As New System.Security.Cryptography.HMACSHA256(System.Text.Encoding.UTF8.GetBytes(encryptionKey))
            Dim hash() As Byte = hmac.ComputeHash(System.Text.Encoding.UTF8.GetBytes(parts(0) & "-" & parts(1)))
            ' BitConverter gives "AB-CD-…" for 8 bytes; removing the dashes leaves 16 hex digits,
            ' compared without regard to case.
            Return String.Equals(BitConverter.ToString(hash, 0, 8).Replace("-", ""), parts(2), StringComparison.OrdinalIgnoreCase)
        End Using
    End Function

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim serial As String = txtSerial.Text.Trim
        If isValidSerial(serial) Then
            ' Saved trimmed, exactly as checked, so checkSerialNumber accepts it on later runs.
            IO.File.WriteAllText(serialFile, serial)
            MsgBox("Thank you for registering.", vbOKOnly, lblAppName.Text)
            Me.Close()
        Else
            ' The dialog stays open so the user can try again.
            MsgBox("This serial number is not valid.", vbOKOnly, lblAppName.Text)
        End If
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        Process.Start(purchaseUrl)
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Close()
    End Sub

End Class

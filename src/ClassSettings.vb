''' <summary>
''' Stores a few text values, a start counter and three images of prg in a binary config.ini under
''' the common application data folder, and reads them back. save writes the fields in a fixed
''' order, then each image as a length-prefixed JPEG block. load must read them in exactly that
''' order. Each load adds one to Starts, so the stored count rises only when a save follows a load.
''' </summary>
Public Class ClassSettings
    Public Rechnungsnummer As String = ""
    Public Key As String = ""
    Public Code As String = ""
    Public Starts As Integer = 0

    Public Sub save()
        Try
            Dim f As String
            ' The folder suffix is the version text before its first dot: for Programmversion
            ' "3.1.2", InStr returns 2 and Left takes 1 character, giving Programmname & "3". A
            ' version with no dot makes InStr return 0 and Left get -1, which throws and ends in
            ' the Catch below.
            f = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & _
                My.Settings.Programmname &
                       Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\config.ini"

            ' The vendor folder is created before the versioned subfolder, so the FileStream below
            ' has a folder to open its file in.
            If Not System.IO.Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR") Then
                System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR")
            End If
            If Not System.IO.Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & My.Settings.Programmname &
                       Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)) Then
                System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & My.Settings.Programmname &
                       Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1))
            End If

            Using strm As System.IO.FileStream = New System.IO.FileStream(f, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            Dim writer As System.IO.BinaryWriter = New System.IO.BinaryWriter(strm)
            ' This write order is the file format: each String goes with a length prefix, and
            ' Starts as a 4-byte Int32.
            writer.Write(Rechnungsnummer)
            writer.Write(Key)
            writer.Write(Code)
            writer.Write(Starts)
            writer.Write(My.Settings.Programmversion)
            Dim Data As Byte() = Nothing
            If Not IsNothing(prg.Bild) Then
                Dim streamMe As New System.IO.MemoryStream
                prg.Bild.Save(streamMe, Imaging.ImageFormat.Jpeg)
                Data = streamMe.ToArray
            End If
            ' A block is a 4-byte length followed by that many JPEG bytes. A missing image is
            ' written as length 0 with no bytes, which load turns back into Nothing.
            If Not IsNothing(Data) Then
                writer.Write(Data.Length)
                writer.Write(Data)
            Else
                Dim nullwert As Integer = 0
                writer.Write(nullwert)
            End If
            Dim Data2 As Byte() = Nothing
            If Not IsNothing(prg.bildMuster) Then
                Dim streamMe As New System.IO.MemoryStream
                prg.bildMuster.Save(streamMe, Imaging.ImageFormat.Jpeg)
                Data2 = streamMe.ToArray
            End If
            If Not IsNothing(Data2) Then
                writer.Write(Data2.Length)
                writer.Write(Data2)
            Else
                Dim nullwert As Integer = 0
                writer.Write(nullwert)
            End If

            Dim Data3 As Byte() = Nothing
            If Not IsNothing(prg.bildHintergrund) Then
                Dim streamMe As New System.IO.MemoryStream
                prg.bildHintergrund.Save(streamMe, Imaging.ImageFormat.Jpeg)
                Data3 = streamMe.ToArray
            End If
            If Not IsNothing(Data3) Then
                writer.Write(Data3.Length)
                writer.Write(Data3)
            Else
                Dim nullwert As Integer = 0
                writer.Write(nullwert)
            End If
            End Using

        Catch ex As Exception
            ' Any failure, such as being denied write access to the common folder, ends here with
            ' the message plus a note that administrator rights are needed.
            MessageBox.Show(ex.Message & vbNewLine & "Sie benötigen Administrationsrechte!")
        End Try
    End Sub
    Public Sub load()
        Try
            Dim f As String
            f = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & _
                My.Settings.Programmname &
                Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\config.ini"
            ' With no file, the fields keep their defaults and the images are left untouched.
            If System.IO.File.Exists(f) Then

                Using strm As System.IO.FileStream = New System.IO.FileStream(f, IO.FileMode.Open, IO.FileAccess.Read)
                Dim reader As System.IO.BinaryReader = New System.IO.BinaryReader(strm)
                Rechnungsnummer = reader.ReadString()
                Key = reader.ReadString()
                Code = reader.ReadString()
                ' Each load counts one start on top of the stored value.
                Starts = reader.ReadInt32 + 1
                ' Errors while reading the version or the images are swallowed. The three strings
                ' and Starts already read therefore stay set, for example when a file ends right
                ' after Starts.
                Try
                    ' The version is read only to step past it and is not compared with anything.
                    Dim Version As String = reader.ReadString()
                    Dim AnzBytes As Integer = reader.ReadInt32
                    ' The image is cleared first, so a length of 0 leaves it Nothing instead of
                    ' keeping an older picture.
                    prg.Bild = Nothing
                    If (AnzBytes > 0) Then
                        Dim daten As Byte() = reader.ReadBytes(AnzBytes)
                        If (daten.Length > 0) Then
                            Dim ms As New IO.MemoryStream(daten)
                            prg.Bild = Image.FromStream(ms)
                        End If
                    End If
                    AnzBytes = reader.ReadInt32
                    prg.bildMuster = Nothing
                    If (AnzBytes > 0) Then
                        Dim daten As Byte() = reader.ReadBytes(AnzBytes)
                        If (daten.Length > 0) Then
                            Dim ms As New IO.MemoryStream(daten)
                            prg.bildMuster = Image.FromStream(ms)
                        End If
                    End If
                    AnzBytes = reader.ReadInt32
                    prg.bildHintergrund = Nothing
                    If (AnzBytes > 0) Then
                        Dim daten As Byte() = reader.ReadBytes(AnzBytes)
                        If (daten.Length > 0) Then
                            Dim ms As New IO.MemoryStream(daten)
                            prg.bildHintergrund = Image.FromStream(ms)
                        End If
                    End If
                Catch ex As Exception
                End Try
                End Using
            Else
            End If
        Catch ex As Exception
            ' A failure while opening the file or reading the first four fields shows the message
            ' and then deletes config.ini. The next load then finds no file and keeps the
            ' defaults. Errors from the delete are ignored.
            MessageBox.Show(ex.Message)
            Try
                Dim f As String
                f = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & _
                    My.Settings.Programmname &
                    Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\config.ini"
                System.IO.File.Delete(f)
            Catch
            End Try

        End Try
    End Sub
End Class

Imports System
Imports System.Net
Imports System.IO
Public Class CurrentVersion
    ''' <summary>
    ''' Returns a listed installer file name when a higher version is found. Otherwise, or on
    ''' any error including a network failure, it returns the string "False".
    ''' </summary>
    Public Shared Function AvailableUpdate() As String
        Dim sVersion As String = ""

        Try
            Dim Major As Integer = 0
            Dim Minor As Integer = 0
            Dim Build As Integer = 0
            Dim sBuild As String

            ' get specific version so we can determine if we should be displaying this record.
            sVersion = System.Windows.Forms.Application.ProductVersion
            Dim StartIndex As Integer = sVersion.LastIndexOf(".")
            sVersion = sVersion.Substring(0, sVersion.Length - (sVersion.Length - StartIndex))
            sBuild = sVersion

            StartIndex = sBuild.IndexOf(".")

            Dim LastIndex As Integer = sBuild.LastIndexOf(".")
            ' For "1.4.27", StartIndex is 1 and LastIndex is 3, which gives Major 1, Minor 4
            ' and Build 27. Exactly three parts are needed. With two parts the Minor length is
            ' -1, Substring throws, and the result is "False".
            Major = Convert.ToInt32(sBuild.Substring(0, LastIndex - (LastIndex - StartIndex)))
            Minor = Convert.ToInt32(sBuild.Substring(StartIndex + 1, (LastIndex - StartIndex) - 1))
            Build = Convert.ToInt32(sBuild.Substring(LastIndex + 1, sBuild.Length - LastIndex - 1))
            Dim sName As String = "GC"
            ' The company name picks the file prefix.
            If My.Application.Info.CompanyName = "GalroRix" Then
                sName = "KW"
            End If

            ' For example "GC-PRINERIA-1.4.27.msi", the installer of the running version.
            Dim sFile As String = sName & "-PRINERIA-" & sVersion & ".msi" ' The Output File

            Dim oFound As Boolean = False

            ' ------------------------------------------------------------ Load the list contents of directory
            ' ---- Create the array list.
            Dim aName As New List(Of String) ' the array list for the side by side versions of the files shown....can be any capacity

            ' retrieve directory listing.
            Dim ftpRequest As FtpWebRequest = Net.WebRequest.Create(My.Settings1.Default.UpdateServer)
            ftpRequest.Credentials = New Net.NetworkCredential("Administrator", "<password>") 'Set the user name and password for your server.
            ' False selects active mode, where the server opens the data connection back to
            ' this client.
            ftpRequest.UsePassive = False
            ' NLST lists names only, one per line.
            ftpRequest.Method = "NLST"

            Using reader As StreamReader = New StreamReader(ftpRequest.GetResponse.GetResponseStream)
                Dim fileItem As String = reader.ReadLine
                While fileItem IsNot Nothing
                    aName.Add(fileItem.Trim)
                    fileItem = reader.ReadLine
                End While
            End Using

            ' check each file name in the listing.
            For ArrayRec As Integer = 0 To aName.Count - 1
                Dim sFN As String = aName(ArrayRec) ' the name of the file name.

                ' Skips the installer of the running version and any file without this prefix.
                If Not sFN.Contains(sFile) Then
                    If sFN.Contains(sName & "-PRINERIA-") Then
                        ' Strips the prefix and extension, so "GC-PRINERIA-1.5.0.msi" gives
                        ' "1.5.0". This is parsed the same way as the running version.
                        Dim sProductVersion As String = sFN.Replace(sName & "-PRINERIA-", "").Replace(".msi", "")
                        ' ProductVersion is Major.Minor.Build.Revision

                        sBuild = sProductVersion

                        StartIndex = sBuild.IndexOf(".")

                        LastIndex = sBuild.LastIndexOf(".")

                        Dim iMajor As Integer = Convert.ToInt32(sBuild.Substring(0, LastIndex - (LastIndex - StartIndex)))
                        Dim iMinor As Integer = Convert.ToInt32(sBuild.Substring(StartIndex + 1, (LastIndex - StartIndex) - 1))
                        Dim iBuild As Integer = Convert.ToInt32(sBuild.Substring(LastIndex + 1, sBuild.Length - LastIndex - 1))

                        ' Compares major, then minor, then build. A file counts only when it
                        ' is strictly higher than the running version and than every file that
                        ' counted before it. For example, 1.5.0 beats 1.4.27 on minor.
                        If iMajor >= Major Then
                            If iMajor > Major Then
                                oFound = True
                                sVersion = sFN
                            Else
                                If iMinor >= Minor Then
                                    If iMinor > Minor Then
                                        oFound = True
                                        sVersion = sFN
                                    Else
                                        If iBuild > Build Then
                                            oFound = True
                                            sVersion = sFN
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If sVersion = sFN Then
                            Major = iMajor
                            Minor = iMinor
                            Build = iBuild
                        End If
                    End If
                End If
            Next

            If oFound Then
                Return sVersion
            Else
                Return "False"
            End If
        Catch ex As Exception
            Return "False"
        End Try
    End Function
End Class

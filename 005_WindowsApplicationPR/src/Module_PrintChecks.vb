' Supports check printing with three database helpers. One rewrites a check-register row's check
' number. One reads a checking account's bank details and decrypts them with
' WELSANOR.MainSecurityManager and g_MSGText. One loads a stored signature image. The module-level
' flag m_PrintSignature is the only shared state, and it records whether that image load
' succeeded.
Imports System.Data.SqlServerCe
Imports System.IO
Imports C1.C1Report
Imports C1.C1Pdf
Imports System.Text

Partial Module Module_PrintChecks

    ''' <summary>
    ''' Reset to False at the start of each GetImageFromDB call and set True only after an image is
    ''' decoded, so callers should read it right after that call.
    ''' </summary>
    Private m_PrintSignature As Boolean = False

    Friend Sub UpdateCheckNumber(ByVal id As Long, ByVal intNewCheckNumber As Integer)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ExecuteCommand("UPDATE tblAccountCheckRegister SET intCheckNumber = " & intNewCheckNumber & " WHERE id = " & id & "")
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Results come back through the ByRef arguments. If no row matches, they keep the caller's
    ''' values, and if several rows match, the last row's values remain. CInt throws when the ID
    ''' text is not numeric.
    ''' </summary>
    Friend Sub GetCheckingAccountImformation(ByVal strCheckingAccountID As String, ByRef strRoutingNumber As String, ByRef strAccountNumber As String, ByRef strAccountCheckFile As String, ByRef lngIdSignature As Long, ByRef intCheckFormat As Integer)
        Dim strSQL As String = String.Empty
        strSQL = "SELECT * FROM tblAccountChecking WHERE intID = @intID"
        Using cn As New SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlCeCommand(strSQL, cn)
                cmd.Parameters.AddWithValue("@intID", CInt(strCheckingAccountID))
                cn.Open()
                Dim objEncrypt As New WELSANOR.MainSecurityManager
                Using dr As SqlCeDataReader = cmd.ExecuteReader
                    Do While dr.Read()
                        If Not dr("strRoutingNumber") Is Nothing Then
                            ' Appending an empty string turns a DBNull field into empty text
                            ' before it is decrypted.
                            strRoutingNumber = objEncrypt.StringDecrypt(dr("strRoutingNumber") & "", g_MSGText)
                        End If
                        If Not dr("strAccountNumber") Is Nothing Then
                            strAccountNumber = objEncrypt.StringDecrypt(dr("strAccountNumber") & "", g_MSGText)
                        End If
                        If Not dr("strCheck") Is Nothing Then
                            strAccountCheckFile = dr("strCheck") & ""
                        End If
                        If Not dr("lngIDSignature") Is Nothing Then
                            ' Val yields 0 for empty or non-numeric text.
                            lngIdSignature = Val(dr("lngIDSignature") & "")
                        End If
                        ' The letter-size column value is assigned directly as the check format.
                        intCheckFormat = dr("bolLetterSize")
                    Loop
                End Using
            End Using
        End Using
    End Sub

    Private Sub GetImageFromDB(ByRef objImage As Bitmap, ByVal lngIdSignature As Long)
        m_PrintSignature = False

        Dim imgStream As MemoryStream
        Dim sql As SqlCeCommand
        Dim objConnection As New SqlCeConnection(g_strConnectionString)

        sql = New SqlCeCommand("SELECT * From tblSignatures WHERE intID = " & lngIdSignature, objConnection)

        With objConnection
            Try
                .Open()
                Dim myData As SqlCeDataReader = sql.ExecuteReader
                ' specifying which column and which row just in case there is more data
                Dim columnWithImageInIt As Integer = 1
                Dim imageByteBuffer() As Byte
                Dim bufferSize As Integer
                ' If no row exists, the IsDBNull call below throws, the Catch runs, and the flag
                ' stays False.
                myData.Read()
                ' see if there is an image
                If Not myData.IsDBNull(1) Then
                    ' Passing Nothing as the buffer makes GetBytes return the field's total
                    ' length, so a 2048-byte image gives a bufferSize of 2048 and an array indexed
                    ' 0 to 2047.
                    bufferSize = CInt(myData.GetBytes(columnWithImageInIt, 0, Nothing, 0, Integer.MaxValue) - 1) + 1
                    ReDim imageByteBuffer(bufferSize - 1)
                    myData.GetBytes(columnWithImageInIt, 0, imageByteBuffer, 0, imageByteBuffer.Length)
                    imgStream = New MemoryStream(imageByteBuffer)
                    ' objImage is replaced only when the image column holds data.
                    objImage = Image.FromStream(imgStream)
                    m_PrintSignature = True
                End If
                myData.Close()
            Catch ex As Exception
            Finally
                ' The Finally block closes the connection whether the load succeeded or failed.
                .Close()
            End Try
        End With
    End Sub


End Module

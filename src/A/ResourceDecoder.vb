' Turns an encoded stream into plain bytes. After three skipped bytes, one inverted flag byte
' selects DES decryption, Deflate decompression, both, or neither. Decrypted bytes land in a
' shared static buffer, and when both flags are set that buffer becomes the input to decompression
' into a second shared buffer. Every call reuses both buffers, so DecodeLocked serializes calls on
' SyncRoot. DecodeWithFallback runs the same decode without the lock when taking it raises
' HostProtectionException.
Option Strict On

Imports E_MukellefKontrol
Imports System.Reflection
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography

Namespace Global.A
Class ResourceDecoder


    ''' <summary>
    ''' Field initializers run before this body, so these assignments replace the Nothing initial
    ''' values, and every later call reuses these same instances.
    ''' </summary>
    Shared Sub New()
        DecryptedStream = New MemoryStream(0)
        DecompressedStream = New MemoryStream(0)
        SyncRoot = New Object()
    End Sub


#Region " Private methods "

    ''' <summary>
    ''' Returns just the name, not the rest of the Full Name
    ''' </summary>
    ''' <param name="targetAssembly"></param>
    ''' <returns></returns>
    Private Shared Function GetSimpleName(ByVal targetAssembly As Assembly) As String
        Dim assemblyNames As String = targetAssembly.FullName
        Dim endOfSimpleName As Integer = assemblyNames.IndexOf(","c)
        If endOfSimpleName >= 0 Then
            assemblyNames = assemblyNames.Substring(0, endOfSimpleName)
        End If
        Return assemblyNames
    End Function

    ' Retrieves the first 16 hex digits from an assemblies full name - these represent 
    ' the public key token in a 64 bit number
    Private Shared Function GetPublicKeyToken(ByVal targetAssembly As Assembly) As Byte()
        Try
            Dim fullName As String = targetAssembly.FullName
            Dim index As Integer = fullName.IndexOf("PublicKeyToken=")
            If index < 0 Then
                index = fullName.IndexOf("publickeytoken=")
            End If
            If index < 0 Then
                Return Nothing
            End If

            ' 15 is the length of "PublicKeyToken=". A following n or N means the token text is
            ' null, so there is no token to return.
            index += 15
            If (fullName(index) = "n"c OrElse fullName(index) = "N"c) Then
                Return Nothing
            End If
            Dim token As String = fullName.Substring(index, 16)
            ' For token text 0123456789abcdef, the little-endian bytes of the parsed Long are
            ' reversed to 01 23 45 67 89 AB CD EF on a little-endian machine, which is the order
            ' the digits were written. Short or non-hex text throws and ends in the Catch, which
            ' returns Nothing.
            Dim tokenInt As Long = Long.Parse(token, Globalization.NumberStyles.HexNumber)
            Dim tokenBytes As Byte() = BitConverter.GetBytes(tokenInt)
            Array.Reverse(tokenBytes)
            Return tokenBytes
        Catch
        End Try
        Return Nothing
    End Function

#End Region

#Region " Internal methods "

    Friend Shared Function Decode(ByVal randomNumber As Long, ByVal inputStream As Stream) As Byte()
        Dim BA As Byte()

        ' Strip off junk bytes in front
        Dim start As Integer = 1
        ' start takes the values 1, 2 and 3, so exactly three bytes are discarded.
        While start < 4
            inputStream.ReadByte()
            start += 1
        End While

        ' Get the stored flags which will tell us what functionality to execute on the stream
        Dim flags As UShort = CType(inputStream.ReadByte() And &HFFFF, UShort)
        flags = Not flags		' It is stored reversed like this.

        Dim ms As MemoryStream = Nothing

        If (flags And &H2US) <> 0US Then
            ' Decrypt stream first
            Dim alg As New DESCryptoServiceProvider()

            ' Get IV from beginning of stream
            Dim IV As Byte() = New Byte(7) {}
            ' The IV and the key each take 8 bytes, the DES block and key size, and follow
            ' straight after the flag byte.
            Dim ivCount As Integer = inputStream.Read(IV, 0, 8)
            alg.IV = IV

            ' Get key from stream; when it is all zeros the public key token is used instead
            Dim key As Byte() = New Byte(7) {}
            Dim keyCount As Integer = inputStream.Read(key, 0, 8)
            Dim allZeros As Boolean = True
            For Each B As Byte In key
                If B <> 0 Then
                    allZeros = False
                    Exit For
                End If
            Next
            If allZeros Then
                key = GetPublicKeyToken(System.Reflection.Assembly.GetExecutingAssembly())
            End If
            alg.Key = key

            If DecryptedStream Is Nothing Then
                If DecryptCapacity = Int32.MaxValue Then
                    DecryptedStream.Capacity = CInt(inputStream.Length)
                Else
                    DecryptedStream.Capacity = DecryptCapacity
                End If
            End If
            DecryptedStream.Position = 0

            ' Copy decrypted bytes into memory stream
            With alg.CreateDecryptor()
                Dim inputBlockSize As Integer = .InputBlockSize
                Dim outputBlockSize As Integer = .OutputBlockSize

                Dim outUnEncrypted(outputBlockSize - 1) As Byte
                Dim inEncrypted(inputBlockSize - 1) As Byte

                ' The loop keeps the last block for TransformFinalBlock, which strips padding.
                ' Example: position 20 and length 60 read blocks at 20, 28, 36 and 44, leaving
                ' bytes 52 to 59 for the final call.
                Dim currentPos As Integer = CInt(inputStream.Position)

                Do While currentPos + inputBlockSize < inputStream.Length
                    Dim encryptedBytes As Integer = inputStream.Read(inEncrypted, 0, inputBlockSize)
                    ' Only the count that TransformBlock reports is written, which can be less
                    ' than a full block.
                    Dim unencryptedBytes As Integer = .TransformBlock(inEncrypted, 0, inputBlockSize, outUnEncrypted, 0)
                    DecryptedStream.Write(outUnEncrypted, 0, unencryptedBytes)
                    currentPos += inputBlockSize
                Loop

                Dim encryptedBytes2 As Integer = inputStream.Read(inEncrypted, 0, CInt(inputStream.Length - currentPos))
                Dim unencrypted As Byte() = .TransformFinalBlock(inEncrypted, 0, CInt(inputStream.Length - currentPos))
                DecryptedStream.Write(unencrypted, 0, unencrypted.Length)
            End With

            ' Rewinding lets decompression read the decrypted bytes from the start when both flags
            ' are set.
            inputStream = DecryptedStream
            inputStream.Position = 0
            ms = DecryptedStream
        End If

        If (flags And &H8US) <> 0US Then
            ' Decompress from stream
            If DecompressedStream Is Nothing Then
                If DecompressCapacity = Int32.MinValue Then
                    DecompressedStream.Capacity = CInt(inputStream.Length) * 2
                Else
                    DecompressedStream.Capacity = DecompressCapacity
                End If
            End If
            DecompressedStream.Position = 0

            Dim decomp As New DeflateStream(inputStream, CompressionMode.Decompress)

            Dim unread As Integer = 1000
            Dim cache(unread - 1) As Byte
            Do
                ' Chunks of up to 1000 bytes are copied until a read returns fewer bytes than
                ' requested.
                Dim read As Integer = decomp.Read(cache, 0, unread)
                If read > 0 Then
                    DecompressedStream.Write(cache, 0, read)
                End If
                If read < unread Then
                    Exit Do
                End If
            Loop

            ms = DecompressedStream
        End If

        ' ms refers to the buffer of the last step that ran, and ToArray copies its contents.
        If Not ms Is Nothing Then
            Return ms.ToArray()
        End If

        ' Non-filter mode
        BA = New Byte(CInt(inputStream.Length - inputStream.Position) - 1) {}
        inputStream.Read(BA, 0, BA.Length)
        Return BA
    End Function

    Friend Shared Function DecodeLocked(ByVal inputStream As Stream) As Byte()
        ' The lock is needed because Decode writes into the shared static buffers.
        SyncLock SyncRoot
            Return Decode(97, inputStream)
        End SyncLock
    End Function

    Friend Shared Function DecodeWithFallback(ByVal marker As Long, ByVal inputStream As Stream) As Byte()
        Try
            Return DecodeLocked(inputStream)
        Catch x As Security.HostProtectionException
            Return Decode(97, inputStream)
        End Try
    End Function

#End Region


#Region " Private fields "

    Private Shared ReadOnly DecryptedStream As MemoryStream = Nothing

    Private Shared ReadOnly DecompressedStream As MemoryStream = Nothing

    Private Shared ReadOnly DecryptCapacity As Integer = Integer.MaxValue
    Private Shared ReadOnly DecompressCapacity As Integer = Integer.MinValue

    Private Shared ReadOnly SyncRoot As Object

    Private Shared ReadOnly KeyMarker As Byte

#End Region

End Class

End Namespace

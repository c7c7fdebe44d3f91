Imports System.IO

''' <summary>
''' A code to secure of source code when it sent into Database.
''' </summary>
Public Class clsAlgorithm
    ''' <summary>
    ''' Fallback key that EncryptString and DecryptString use whenever Key is empty or was never
    ''' set.
    ''' </summary>
    Private Const PrivateKEY As String = "DEFAULT_KEY" 'Default Private Key
    ''' <summary>
    ''' Key that Translate actually applies. It is copied from Key at the start of every
    ''' EncryptString or DecryptString call, so it holds the key from the most recent of those
    ''' calls, not necessarily the current Key.
    ''' </summary>
    Private gsKEY As String

#Region "Public Property"
    ''' <summary>
    ''' Translate never reads this directly, so a new value takes effect only at the next
    ''' EncryptString or DecryptString call.
    ''' </summary>
    Private _Key As String 'Password for Encrypt/Decrypt
    Public Property Key() As String
        Get
            Return Me._Key
        End Get
        Set(ByVal value As String)
            Me._Key = value
        End Set
    End Property
#End Region

#Region "Private Method"
    ''' <summary>
    ''' XORs each UTF-16 character with one character of gsKEY, so applying it twice with the same
    ''' key gives back the input; EncryptString and DecryptString both rely on this. gsKEY must
    ''' already be set, because a key length of zero makes the Mod below throw; empty input skips
    ''' the loop and returns Nothing.
    ''' </summary>
    Public Function Translate(ByVal strIN As String) As String
        Try
            Dim L As Long
            Dim lResult As String
            For i As Long = 1 To Len(strIN)
                ' The key position wraps 1-based but starts one place ahead: with a 3-character
                ' key, i = 1 uses key character 2, i = 2 uses character 3 and i = 3 uses character
                ' 1.
                L = i Mod Len(gsKEY) + 1
                ' XOR of two 16-bit code units stays within 0 to 65535, so ChrW always accepts it.
                ' The result can include control characters, which is why EncryptFile offers hex
                ' output.
                lResult = lResult & ChrW(AscW(Mid(strIN, i, 1)) Xor AscW(Mid(gsKEY, L, 1)))
            Next
            Return lResult
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message; the
            ' original exception type is not kept.
            Throw New Exception(ex.Message)
        End Try
    End Function
#End Region

#Region "Private Function"
    Public Function FileReader(ByVal strFileName As String) As String
        Try
            ' StreamReader picks the encoding from a byte order mark if one is present and
            ' otherwise reads UTF-8.
            Dim srStream As New StreamReader(strFileName)
            Dim s As String = srStream.ReadToEnd()
            srStream.Close()
            Return s
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True on success and otherwise throws, so callers never actually see False.
    ''' </summary>
    Public Function FileWriter(ByVal strFileName As String, ByVal sData As String) As Boolean
        Try
            FileWriter = False
            ' A StreamWriter built from just a path replaces any existing file and writes UTF-8.
            Dim swStream As New StreamWriter(strFileName)
            swStream.Write(sData)
            swStream.Close()
            FileWriter = True
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
#End Region

#Region "Public Function"
    Public Function EncryptString(ByVal strIN As String) As String
        Try
            gsKEY = Key
            ' In VB a Nothing string compares equal to "", so an unset Key also falls back to
            ' PrivateKEY.
            If gsKEY = "" Then gsKEY = PrivateKEY
            Return Translate(strIN)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Identical to EncryptString, because the XOR in Translate undoes itself when the same key is
    ''' used.
    ''' </summary>
    Public Function DecryptString(ByVal strIN As String) As String
        Try
            gsKEY = Key
            If gsKEY = "" Then gsKEY = PrivateKEY
            Return Translate(strIN)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes hex by default, but DecryptFile defaults to DeHex = False. A file written with the
    ''' defaults here must therefore be decrypted with DeHex = True to round-trip.
    ''' </summary>
    Public Function EncryptFile(ByVal strFileIn As String, ByVal strFileOut As String, Optional ByVal EnHex As Boolean = True) As Boolean
        Try
            EncryptFile = False
            Dim sContent As String = ""
            sContent = EncryptString(FileReader(strFileIn))
            ' The hex form stores four hex digits per character, which keeps XOR results that are
            ' control characters out of the written text.
            If EnHex = True Then sContent = String2Hex(sContent)
            FileWriter(strFileOut, sContent)
            EncryptFile = True
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs the steps of EncryptFile in reverse. Hex decoding has to come before DecryptString
    ''' because EncryptFile applied the XOR before hex encoding.
    ''' </summary>
    Public Function DecryptFile(ByVal strFileIn As String, ByVal strFileOut As String, Optional ByVal DeHex As Boolean = False) As Boolean
        Try
            DecryptFile = False
            Dim sContent As String = FileReader(strFileIn)
            If DeHex = True Then sContent = Hex2String(sContent)
            sContent = DecryptString(sContent)
            FileWriter(strFileOut, sContent)
            DecryptFile = True
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Emits exactly four uppercase hex digits per UTF-16 character, so the output is four times
    ''' the input length and Hex2String can split it in fixed groups. Empty input returns Nothing.
    ''' </summary>
    Public Function String2Hex(ByVal strData As String) As String
        Try
            Dim sResult As String
            Dim sTemp As String
            For i As Integer = 1 To Len(strData)
                sTemp = Hex(AscW(Mid(strData, i, 1)))
                ' Pads short values to four digits: code 65 gives "41", "000" & "41" is "00041",
                ' and Right keeps "0041".
                If Len(Trim(sTemp)) < 4 Then
                    sTemp = Right("000" & sTemp, 4)
                End If
                sResult = sResult & sTemp
            Next
            Return sResult
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reads the input in 4-digit groups as String2Hex writes them; a trailing group shorter than
    ''' four digits is parsed from whatever digits remain.
    ''' </summary>
    Public Function Hex2String(ByVal strData As String) As String
        Try
            Dim sResult As String
            Dim sTemp As String
            For i As Integer = 1 To Len(strData) Step 4
                ' Val parses the "&H" prefix as hexadecimal: for example "0041" becomes 65, and
                ' ChrW turns that into "A".
                sTemp = ChrW(CInt(Val("&H" & Mid(strData, i, 4))))
                sResult = sResult & sTemp
            Next
            Return sResult
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
#End Region

End Class

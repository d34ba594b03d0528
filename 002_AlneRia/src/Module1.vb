Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Principal

''' <summary>
''' Saves and loads objects with BinaryFormatter, and decides demo mode by comparing the stored
''' serial number and license with a key built from the current Windows user's identity. IstDemo
''' calls GetHDDSerial twice to rebuild the expected license. SeekFiles gathers file paths
''' recursively into a list the caller owns.
''' </summary>
Module Module1


    Sub Serialize(ByVal fi As FileInfo, ByVal obj As Object)
        ' FileMode.Create truncates an existing file, so its old contents are replaced rather than
        ' partly overwritten.
        Using strm = fi.Open(FileMode.Create)
            Serialize(strm, obj)
        End Using
    End Sub

    Sub Serialize(ByVal strm As Stream, ByVal obj As Object)
        Dim bf = New BinaryFormatter
        bf.Serialize(strm, obj)
    End Sub

    Function Deserialize(Of T)(ByVal fi As FileInfo) As T
        Using strm = fi.OpenRead()
            Return Deserialize(Of T)(strm)
        End Using
    End Function

    Function Deserialize(Of T)(ByVal strm As Stream) As T
        Dim bf = New BinaryFormatter
        ' Throws InvalidCastException when the stored object is not a T.
        Return CType(bf.Deserialize(strm), T)
    End Function

    Function GetHDDSerial() As String
        Dim Result As String
        Try
            Result = WindowsIdentity.GetCurrent().User.Value
        Catch ex As NotImplementedException
            ' Mono gives no SID for the user; the user's numeric id, which it gives as Token, stands in.
            Result = WindowsIdentity.GetCurrent().Token.ToString
        End Try
        ' Removes dashes, spaces, zeros and ones, pads with zeros and keeps the last ten
        ' characters; for example, Token "4521" becomes "452", then "0000000452".
        Result = Replace(Result, "-", "")
        Result = Replace(Result, " ", "")
        Result = Replace(Result, "0", "")
        Result = "0000000000" & Replace(Result, "1", "")
        Result = Right(Result, 10)
        Return Result
    End Function


    Function IstDemo() As Boolean
        If My.Settings.Seriennummer = "" Then
            Return True
        End If
        ' The result is demo unless the serial has five characters and starts with 8.
        If Left(My.Settings.Seriennummer, 1) <> 8 Or My.Settings.Seriennummer.Length <> 5 Then
            Return True
        End If

        Dim lizenzcode As String
        ' CInt rounds the quotient to the nearest even number; for example, key "0000071110" gives
        ' 10, so the license must be "BSS-10-0000071110".
        lizenzcode = CInt(CLng(GetHDDSerial()) / 7111)
        Dim lizenz As String

        lizenz = "BSS-" & lizenzcode & "-" & GetHDDSerial()
        If My.Settings.Lizenz = lizenz Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>Shows bild as the control's background and releases the image shown before.</summary>
    Sub ErsetzeHintergrundbild(ByVal ziel As Control, ByVal bild As Image)
        Dim altesBild As Image = ziel.BackgroundImage
        ziel.BackgroundImage = bild
        If altesBild IsNot Nothing Then altesBild.Dispose()
    End Sub

    Sub SeekFiles(ByVal Root As String, ByRef FileArray As List(Of String))
        Dim DirArray, FileArrayLocal As String()
        ' Any exception in a directory is swallowed, which skips that directory, while its
        ' siblings still get their own recursive calls.
        Try
            FileArrayLocal = Directory.GetFiles(Root)
            DirArray = Directory.GetDirectories(Root)


            ' A folder's files are added before its subfolders are walked, so paths come out in
            ' depth-first pre-order.
            For intFilesCounter = 0 To UBound(FileArrayLocal)
                FileArray.Add(FileArrayLocal(intFilesCounter))
            Next
            For Each Unterordner In DirArray
                SeekFiles(Unterordner, FileArray)
            Next
        Catch ex As Exception

        End Try
    End Sub
End Module

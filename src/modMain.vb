Imports System.Security.Cryptography

Module modMain
    'Global CPU Info
    Public proctype As String
    Public procspeed As String
    Public sysmem As Integer
    Public gputype As String

    'Temp Folder Global for failsafe (HDD testing folder)
    Public foldsel As String

    'Declare space to see available space on hard drive
    Private Declare Ansi Function GetDiskFreeSpaceEx Lib "kernel32" Alias "GetDiskFreeSpaceExA" (ByVal lpDirectoryName As String, _
    ByRef lpFreeBytesAvailableToCaller As Long, ByRef lpTotalNumberOfBytes As Long, _
    ByRef lpTotalNumberOfFreeBytes As Long) As Integer

    'Make String into MD5 Hash
    Public Function MD5Hash(ByVal InputStr As String) As String
        Try
            'Initialize variables
            Dim i As Integer
            'Perform hashing algorithm
            Dim CryptoProvider As New MD5CryptoServiceProvider
            Dim toHash() As Byte
            ' ASCII turns characters outside 0-127 into "?", so such inputs hash the same as their
            ' "?" form.
            toHash = System.Text.Encoding.ASCII.GetBytes(InputStr)
            Dim hashedArray() As Byte
            hashedArray = CryptoProvider.ComputeHash(toHash)
            'Create a variable that will be used to hold the length required for the hexadecimal StringBuilder
            Dim Length As Integer
            ' MD5 gives 16 bytes, so capacity is 16 * 2 + 16 / 8 = 34 characters, room for the 32
            ' hex digits.
            Length = (hashedArray.Length * 2) + (hashedArray.Length / 8)
            Dim HashStringBuilder As New System.Text.StringBuilder(Length)
            'Loop through and build the MD5 value into a string
            For i = 0 To hashedArray.Length - 1
                ' Each byte becomes two uppercase hex digits with no dash, e.g. 0x0A gives "0A".
                HashStringBuilder.Append(BitConverter.ToString(hashedArray, i, 1))
            Next
            'Trim off any additional spaces and return the string
            MD5Hash = HashStringBuilder.ToString.TrimEnd(New Char() {" "c})
        Catch ex As Exception
            ' Any failure yields "0" instead of an exception.
            MD5Hash = "0"
        End Try
    End Function

    'Get Amount of Free space on selected drive
    Public Function freeSpace(ByVal Drive As String) As Long
        Dim Available, Total, Free As Long
        Dim iRetVal As Long
        iRetVal = GetDiskFreeSpaceEx(Drive, Available, Total, Free)
        ' The API returns zero on failure.
        If iRetVal > 0 Then
            Return BtoM(Free)
        Else
            Throw New System.Exception("Invalid or unreadable drive")
        End If
    End Function

    Public Function totalSpace(ByVal Drive As String) As Long
        Dim Available, Total, Free As Long
        Dim iRetVal As Long
        iRetVal = GetDiskFreeSpaceEx(Drive, Available, Total, Free)
        If iRetVal > 0 Then
            Return BtoM(Total)
        Else
            Throw New System.Exception("Invalid or unreadable drive")
        End If
    End Function

    Private Function BtoM(ByVal Bytes As Long) As Long
        Dim MegaBytes As Double = Bytes / 1024 / 1024
        ' Rounds to two decimals and then to whole megabytes, e.g. 1,610,612,736 bytes gives 1536.
        Return CLng(Format(MegaBytes, "###,###,##0.00"))
    End Function

    'Checksum for Novabench V2 validation
    Public Function checksum(ByVal value As String) As String
        ' First five hex digits of the salted hash, lowercased.
        Return LCase(MD5Hash(value & "CHECKSUM_SALT").Substring(0, 5))
    End Function

    'Encode string
    Public Function encode(ByVal dec As String) As String
        ' Base64 of the ASCII bytes, which can be reversed.
        Return Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(dec))
    End Function

End Module

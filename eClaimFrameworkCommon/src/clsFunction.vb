Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.Logging

Public Class clsFunction

    ''' <summary>
    ''' Pattern used by CleanInvalidUTF8Chars: any Unicode "other" category character (controls,
    ''' format, surrogates, private use, unassigned), plus anything outside printable ASCII
    ''' 0x20–0x7E and the Thai block U+0E00–U+0E7F.
    ''' </summary>
    Private Shared re As String = "[\p{C}]|[^\u0020-\u007E\u0E00-\u0E7F]"
    ''' <summary>
    ''' One listener shared by every caller of Log. It appends to a log file with base name "eclaim"
    ''' beside the executable, stamps entries with the time, and flushes on each write so entries
    ''' survive a crash.
    ''' </summary>
    Public Shared _log As System.Diagnostics.TraceListener = New FileLogTraceListener("eclaim") With { _
                                                        .Append = True, _
                                                        .Location = Logging.LogFileLocation.ExecutableDirectory, _
                                                        .TraceOutputOptions = TraceOptions.DateTime, _
                                                        .AutoFlush = True}

    Public Shared Function GenPid() As String
        ' Takes twelve characters starting at index 6 of the current tick count, then appends one
        ' check digit from findMod11, giving a 13-character string.
        Dim pid12 As String = Now.Ticks.ToString().Substring(6, 12)
        Return pid12 + (findMod11(pid12))
    End Function

    ''' <summary>
    ''' Needs at least twelve digit characters: a missing or non-digit position makes CDbl throw.
    ''' Digits 1..12 are weighted 13 down to 2. Example "000000000001": sum = 1×2 = 2, 11 − 2 = 9,
    ''' result 9. Right keeps the last digit, so an answer of 10 gives 0 and 11 gives 1.
    ''' </summary>
    Public Shared Function findMod11(ByVal Nums As String) As String
        Dim i As Integer = 0
        Dim answer As Integer = 0
        Dim Sum As Integer = 0
        Dim nextNum As Integer = 0
        Dim Mod11 As Integer = 0
        For i = 1 To 12
            nextNum = (CDbl(Mid(Nums, i, 1)) * (13 - (i - 1)))
            Sum = Sum + nextNum
        Next i
        answer = 11 - (Sum Mod 11)
        Mod11 = Right(answer, 1)
        Return Mod11
    End Function

    ''' <summary>
    ''' Turns "yyyyMMdd" into "dd/MM/yyyy", e.g. "25670131" → "31/01/2567". Blank input yields "".
    ''' Short input is not rejected, because Mid$ just returns fewer characters.
    ''' </summary>
    Public Shared Function StrofDate(ByVal MDate As String) As String
        Dim mystrofdate As String = ""
        Try
            MDate = Trim$(MDate)
            If MDate <> "" Then
                Dim mm, dd, yy As String
                yy = Mid$(MDate, 1, 4)
                mm = Mid$(MDate, 5, 2)
                dd = Mid$(MDate, 7, 2)
                mystrofdate = dd & "/" & mm & "/" & yy
            End If
        Catch ex As Exception
        End Try
        Return mystrofdate
    End Function

    ''' <summary>
    ''' Inverse of StrofDate: "31/01/2567" → "25670131". Fewer than three slash parts raise an index
    ''' error that is swallowed, returning "".
    ''' </summary>
    Public Shared Function DateofStr(ByVal MDate As String) As String
        Dim mystrofdate As String = ""

        Try
            MDate = Trim(MDate)
            If MDate <> "" Then
                Dim myresult() As String
                myresult = Split(MDate, "/")
                mystrofdate = myresult(2) & myresult(1) & myresult(0)
            End If
        Catch ex As Exception
        End Try
        Return mystrofdate
    End Function

    ''' <summary>
    ''' Reads "yyyyMMdd" with a Buddhist-era year, so "25670131" becomes 31 January 2024. If parsing
    ''' fails, TryParseExact leaves DateTime.MinValue in dObj and that is returned.
    ''' </summary>
    Public Shared Function eclaimDateToDate(ByVal MDate As String) As System.DateTime
        Dim dObj As DateTime
        Dim cultureTha As New System.Globalization.CultureInfo("th-TH")
        cultureTha.DateTimeFormat.Calendar = New System.Globalization.ThaiBuddhistCalendar()
        Try
            DateTime.TryParseExact(MDate, "yyyyMMdd", cultureTha, System.Globalization.DateTimeStyles.None, dObj)

        Catch ex As Exception
        End Try
        Return dObj
    End Function

    ''' <summary>
    ''' Accepts the month with or without a leading zero. Any other value, including "00" or "13",
    ''' returns "".
    ''' </summary>
    Public Shared Function ChrMonth(ByRef mm As String) As String
        Dim ChrDate As String = ""
        Select Case Trim$(mm)
            Case "01", "1"
                ChrDate = "มกราคม"
            Case "02", "2"
                ChrDate = "กุมภาพันธ์"
            Case "03", "3"
                ChrDate = "มีนาคม"
            Case "04", "4"
                ChrDate = "เมษายน"
            Case "05", "5"
                ChrDate = "พฤษภาคม"
            Case "06", "6"
                ChrDate = "มิถุนายน"
            Case "07", "7"
                ChrDate = "กรกฎาคม"
            Case "08", "8"
                ChrDate = "สิงหาคม"
            Case "09", "9"
                ChrDate = "กันยายน"
            Case "10"
                ChrDate = "ตุลาคม"
            Case "11"
                ChrDate = "พฤศจิกายน"
            Case "12"
                ChrDate = "ธันวาคม"
        End Select
        Return ChrDate
    End Function

    ''' <summary>
    ''' The file name is today's day and month followed by the Buddhist-era year (Gregorian + 543).
    ''' An existing file of that name is overwritten.
    ''' </summary>
    Public Shared Sub Exporttext(ByVal ds As DataSet, ByVal strPath As String, ByVal strTableName As String)
        Dim nCount1 As Integer
        Dim nCount2 As Integer

        Dim filedate As String = strPath & "\Datas\Export\" & strTableName & "_" & _
            Today.Day.ToString("00") & Today.Month.ToString("00") & Today.AddYears(543).Year & ".txt"

        Using writer As New StreamWriter(filedate)

            ' Always reads the table named "Table1", whatever strTableName says. Each field, the
            ' last included, is followed by ";", and each row ends with a newline.
            For nCount1 = 0 To ds.Tables("Table1").Rows.Count - 1
                For nCount2 = 0 To ds.Tables("Table1").Columns.Count - 1
                    Dim value As String = ""

                    value = value & ds.Tables("Table1").Rows(nCount1).Item(nCount2).ToString() & ";"
                    writer.Write(value)
                Next
                writer.Write(vbNewLine)
            Next nCount1
            writer.Flush()
            writer.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Normalises a time typed as "H:M"-like text to "HH:MM" and clamps it. Example "9:5": spaces
    ''' become zeros; the colon sits before index 2, so "0" is prepended → "09:5"; now it is at
    ''' index 2, so "0" is appended → "09:50".
    ''' </summary>
    Public Shared Function ChkDate(ByVal [date] As String) As String
        Dim hh As String = ""
        Dim mm As String = ""
        If String.IsNullOrEmpty([date]) Then
            [date] = "00:00"
        Else
            [date] = [date].Replace(" ", "0")
            If [date].Length < 5 Then
                While [date].Length <> 5
                    ' With no colon IndexOf is −1, so zeros are only prepended: "930" becomes
                    ' "00930", which then reads as hour "00" and minute "30".
                    If [date].IndexOf(":") < 2 Then
                        [date] = [date].Insert(0, "0")
                    Else
                        [date] &= "0"
                    End If
                End While
            End If

            hh = [date].Substring(0, 2)
            mm = [date].Substring(3, 2)
            ' Minutes above 59 become 59 and hours above 23 become 23. Non-digit text makes CInt
            ' throw, and that is not caught here. Input longer than five characters skips padding
            ' but is still cut to two-plus-two digits.
            If CInt(mm) > 59 Then
                mm = "59"
            End If
            If CInt(hh) > 23 Then
                hh = "23"
            End If
            [date] = hh & ":" & mm
        End If

        Return [date]
    End Function

    ''' <summary>
    ''' Same padding as ChkDate, e.g. "9:5" → "09:50", but without clamping or any numeric check.
    ''' </summary>
    Public Shared Function FillZero(ByVal txtTime As String) As String
        If String.IsNullOrEmpty(txtTime) Then
            txtTime = "00:00"
        Else
            txtTime = txtTime.Replace(" ", "0")
            If txtTime.Length < 5 Then
                While txtTime.Length <> 5
                    If txtTime.IndexOf(":") < 2 Then
                        txtTime = txtTime.Insert(0, "0")
                    Else
                        txtTime &= "0"
                    End If
                End While
            End If
        End If
        Return txtTime
    End Function

    ''' <summary>
    ''' Expects at least five characters laid out as "HH:MM". The colon position is not checked.
    ''' Shorter text throws from Substring, and non-digits throw from CInt.
    ''' </summary>
    Public Shared Function IsValidTime(ByVal txtTime As String) As Boolean
        Dim hh As String = ""
        Dim mm As String = ""
        hh = txtTime.Substring(0, 2)
        mm = txtTime.Substring(3, 2)
        If CInt(mm) > 59 Then
            Return False
        End If
        If CInt(hh) > 23 Then
            Return False
        End If

        Return True
    End Function

    Public Shared Function ConvertToString(ByVal x As Object) As String
        Return x.ToString()
    End Function
    ''' <summary>
    ''' Only returns a slice when the string is strictly longer than start_index + length. Otherwise
    ''' the whole string comes back, e.g. ("ABCDE", 1, 4) → "ABCDE".
    ''' </summary>
    Public Shared Function SafeSubString(ByVal val As String, ByVal start_index As Integer, ByVal length As Integer) As String
        If val.Length > start_index + length Then
            Return val.Substring(start_index, length)

        End If
        Return val.Substring(0)
    End Function

    ''' <summary>
    ''' "0" returns every ECLAIM_NO. "1" skips rows whose person_type is "2", and "2" skips rows
    ''' whose person_type is "1". Any other filter value returns an empty array.
    ''' </summary>
    Public Shared Function GetArrayEclaim_No(ByVal dt As DataTable, Optional ByVal person_type As String = "0") As String()
        Dim arrEc As New ArrayList()
        If person_type = "0" Then
            For Each dr As DataRow In dt.Rows
                arrEc.Add(dr("ECLAIM_NO").ToString())
            Next
        ElseIf person_type = "1" Then
            For Each dr As DataRow In dt.Rows
                If dr("person_type") = "2" Then '0 ไม่มี ,1 ผู้ป่วยใน 2 ผู้ป่วยนอท
                    'not add
                Else
                    arrEc.Add(dr("ECLAIM_NO").ToString())
                End If
            Next
        ElseIf person_type = "2" Then
            For Each dr As DataRow In dt.Rows
                If dr("person_type") = "1" Then
                    'not add
                Else
                    arrEc.Add(dr("ECLAIM_NO").ToString())
                End If
            Next
        End If
        Return DirectCast(arrEc.ToArray(GetType(System.String)), String())
    End Function

    ''' <summary>
    ''' Uses only the first table of the DataSet.
    ''' </summary>
    Public Shared Function GetArrayEclaim_No(ByVal ds As DataSet, Optional ByVal person_type As String = "0") As String()
        Return GetArrayEclaim_No(ds.Tables(0), person_type)
    End Function


    ''' <summary>
    ''' Returns the second slash-separated part, e.g. "31/01/2567" → "01". Text with no slash
    ''' throws, since there is no index 1.
    ''' </summary>
    Public Shared Function MonthofStr(ByVal MDate As String) As String
        MDate = Trim$(MDate)
        If MDate <> "" Then
            Return Split(MDate, "/")(1)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Hashes the UTF-8 bytes and writes each byte as two lowercase hex digits, giving 32
    ''' characters.
    ''' </summary>
    Public Shared Function MD5Encrypt(ByVal str As String) As String
        Dim mymd5str As String = ""
        Dim md5 As New MD5CryptoServiceProvider()
        Dim byteData() As Byte
        Dim md5Byte() As Byte
        byteData = System.Text.Encoding.UTF8.GetBytes(str)
        md5Byte = md5.ComputeHash(byteData)
        md5.Clear()
        Dim i As Integer
        For i = 0 To md5Byte.Length - 1
            mymd5str &= md5Byte(i).ToString("x").PadLeft(2, "0")
        Next i
        Return mymd5str
    End Function

    ''' <summary>
    ''' Hashes the input's UTF-8 bytes followed by a fixed salt string. The 16-byte MD5 result is
    ''' returned as 24 Base64 characters, not hex as in MD5Encrypt, so the two outputs are never
    ''' comparable.
    ''' </summary>
    Public Shared Function getEclaimHash(ByVal str As String) As String
        Dim strSolid As String = str
        Dim strData As String = "YOUR_HASH_SALT"

        Dim byteSource() As Byte

        'Create a character encoder, used to
        'Convert string to bytes
        Dim _UTF8Encoder As UTF8Encoding = New UTF8Encoding()
        Dim Hasher As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        'Encode the source string into bytes
        Dim Data() As Byte = _UTF8Encoder.GetBytes(strSolid)
        Dim DataSalt() As Byte = _UTF8Encoder.GetBytes(strData)

        'Create a new array long enough to
        'hold both the solid data and the salt string
        Dim byteInput As Byte() = New Byte(Data.Length + DataSalt.Length - 1) {}

        'Copy the solid data bytes into the target array
        For x As Integer = 0 To Data.Length - 1
            byteInput(x) = Data(x)
        Next x

        'Copy the salt string into the target array
        For x As Integer = 0 To DataSalt.Length - 1
            byteInput(Data.Length + x) = DataSalt(x)
        Next x


        'Create an MD5 hash from the source bytes
        byteSource = Hasher.ComputeHash(byteInput)

        Dim strHash As String = Convert.ToBase64String(byteSource)
        Return strHash.ToString()

    End Function
    ''' <summary>
    ''' DBNull, Nothing, "" and non-numeric values all yield 0. Any conversion error is also mapped
    ''' to 0 by the Catch, e.g. "9999999999" overflows Int32. Numeric text with a fraction is
    ''' rounded by CType using banker's rounding, so "2.5" → 2.
    ''' </summary>
    Public Shared Function CastInt(ByVal value As Object) As Int32
        Dim i As Int32
        Try
            If TypeOf value Is DBNull Then
                i = 0
            Else
                If String.IsNullOrEmpty(value) Then
                    i = 0
                Else
                    If IsNumeric(value) Then
                        i = CType(value, Int32)
                    Else
                        i = 0
                    End If
                End If
            End If
        Catch ex As Exception
            i = 0
        End Try
        Return i
    End Function
    ''' <summary>
    ''' Same fallback rules as CastInt, for Decimal.
    ''' </summary>
    Public Shared Function CastDec(ByVal value As Object) As Decimal
        Dim i As Decimal
        Try
            If TypeOf value Is DBNull Then
                i = 0
            Else
                If String.IsNullOrEmpty(value) Then
                    i = 0
                Else
                    If IsNumeric(value) Then
                        i = CType(value, Decimal)
                    Else
                        i = 0
                    End If
                End If
            End If
        Catch ex As Exception
            i = 0
        End Try
        Return i
    End Function
    ''' <summary>
    ''' Same fallback rules as CastInt, for Double.
    ''' </summary>
    Public Shared Function CastDbl(ByVal value As Object) As Double
        Dim i As Double
        Try
            If TypeOf value Is DBNull Then
                i = 0
            Else
                If String.IsNullOrEmpty(value) Then
                    i = 0
                Else
                    If IsNumeric(value) Then
                        i = CType(value, Double)
                    Else
                        i = 0
                    End If
                End If
            End If
        Catch ex As Exception
            i = 0
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Only codes "1" and "4" have names; everything else gives "".
    ''' </summary>
    Public Shared Function GetDBTypeName(ByVal typeValue As String) As String
        If typeValue = "1" Then
            Return "Access"
        ElseIf typeValue = "4" Then
            Return "MySql"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Undoes Encrypt, which reverses the order of two-byte pairs while keeping each pair's
    ''' internal order. To do so, it writes each input byte back to the position Encrypt read it
    ''' from. Empty input gives an empty array.
    ''' </summary>
    Public Shared Function Decrypt(ByVal data() As Byte) As Byte()
        Dim dataout(data.Length - 1) As Byte
        For i As Integer = 0 To data.Length - 1
            If i = (data.Length - 1) Then
                If i Mod 2 = 0 Then
                    dataout(data.Length - 1 - i) = data(i)
                Else
                    dataout(data.Length - 1 - i + 1) = data(i)
                End If
            Else
                If i Mod 2 = 0 Then
                    dataout(data.Length - 1 - i - 1) = data(i)
                Else
                    dataout(data.Length - 1 - i + 1) = data(i)
                End If
            End If
        Next
        Return dataout
    End Function

    ''' <summary>
    ''' Example with six bytes: output takes input indexes 4,5,2,3,0,1. With an odd count the
    ''' unpaired first byte ends up last: five bytes give 3,4,1,2,0.
    ''' </summary>
    Public Shared Function Encrypt(ByVal data() As Byte) As Byte()
        Dim dataout(data.Length - 1) As Byte
        For i As Integer = 0 To data.Length - 1
            If i = (data.Length - 1) Then
                If i Mod 2 = 0 Then
                    dataout(i) = data(data.Length - 1 - i)
                Else
                    dataout(i) = data(data.Length - 1 - i + 1)
                End If
            Else
                If i Mod 2 = 0 Then
                    dataout(i) = data(data.Length - 1 - i - 1)
                Else
                    dataout(i) = data(data.Length - 1 - i + 1)
                End If
            End If
        Next
        Return dataout
    End Function

    ''' <summary>
    ''' Both dates are "yyyyMMdd", converted via StrofDate and parsed by CDate under the current
    ''' culture. The whole-year difference is reduced by one if the anniversary has not yet been
    ''' reached. Example: 25400615 to 25670614 gives 27 − 1 = 26. Any failure returns 0.
    ''' </summary>
    Public Shared Function CalculateAge(ByVal dob As String, ByVal adm As String) As Int32
        Try
            Dim d1, d2 As Date
            Dim answer As Int32

            d1 = CDate(StrofDate(dob))
            d2 = CDate(StrofDate(adm))
            answer = DateDiff(DateInterval.Year, d1, d2)
            If d2.Month < d1.Month Or ((d2.Month = d1.Month) And (d2.Day < d1.Day)) Then
                answer -= 1
            End If
            Return answer
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Expects exactly four flag characters. Each "1" at position i contributes i+1, and three
    ''' separators are always written. Example "1010" → "1||3|". Other lengths, or an exception such
    ''' as Nothing input, give "".
    ''' </summary>
    Public Shared Function ConvertReferCause(ByVal value As String) As String
        Dim txtreason As String = ""
        Dim i As Byte
        Try
            If value.Trim.Length = 4 Then
                For i = 0 To 3
                    If value.Trim.Substring(i, 1) = "1" Then
                        txtreason &= (i + 1).ToString()
                    End If
                    If i <> 3 Then
                        txtreason &= "|"
                    End If
                Next
            End If
        Catch
        End Try
        Return txtreason
    End Function

    ''' <summary>
    ''' Only the top-level and first inner messages are kept; deeper inner exceptions and stack
    ''' traces are dropped.
    ''' </summary>
    Public Shared Function ExceptionHelper(ByVal ex As Exception) As String
        Dim res As String
        Dim sb As New StringBuilder()
        sb.Append("Message : " & ex.Message & vbCrLf)
        If Not ex.InnerException Is Nothing Then
            sb.Append("InnerException : " & ex.InnerException.Message & vbCrLf)
        End If
        res = sb.ToString()
        Return (res)
    End Function

    ''' <summary>
    ''' October to December count toward the next year: 2023-10-01 → 2024, 2023-09-30 → 2023.
    ''' </summary>
    Public Shared Function GetGYear(ByVal val As Date) As Int32
        If val.Month >= 10 Then
            Return val.Year + 1
        Else
            Return val.Year
        End If
    End Function

    ''' <summary>
    ''' Both branches return the plain calendar year of the date.
    ''' </summary>
    Public Shared Function GETYear(ByVal val As Date) As Int32
        If val.Month >= 10 Then
            Return val.Year
        Else
            Return val.Year
        End If
    End Function

    ''' <summary>
    ''' The string is "yyyyMMdd", turned into a date via StrofDate and CDate under the current
    ''' culture. A bad string throws.
    ''' </summary>
    Public Shared Function GetGYear(ByVal val As String) As Int32
        Return GetGYear(CDate(StrofDate(val)))
    End Function

    Public Shared Function GETYear(ByVal val As String) As Int32
        Return GETYear(CDate(StrofDate(val)))
    End Function

    ''' <summary>
    ''' Returns the text before the first space, e.g. "A01 Fever" → "A01". A leading space (index 0)
    ''' or no space returns the whole value.
    ''' </summary>
    Public Shared Function getCode(ByVal val As String) As String
        If val.IndexOf(" ") > 0 Then
            Return val.Substring(0, val.IndexOf(" "))
        Else
            Return val
        End If
    End Function

    ''' <summary>
    ''' Returns the text after the first space, e.g. "A01 Fever" → "Fever". Same fallback to the
    ''' whole value as getCode.
    ''' </summary>
    Public Shared Function getName(ByVal val As String) As String
        If val.IndexOf(" ") > 0 Then
            Return val.Substring(val.IndexOf(" ") + 1)
        Else
            Return val
        End If
    End Function
    ''' <summary>
    ''' Codes not listed, such as "011", are returned unchanged.
    ''' </summary>
    Public Shared Function MappingOccupation(ByVal code As String) As String
        Dim result As String = code
        Dim tmpcode As String = code
        Select Case tmpcode
            Case "001"
                result = "502"
            Case "002"
                result = "403"
            Case "003"
                result = "606"
            Case "004"
                result = "201"
            Case "005"
                result = "302"
            Case "006"
                result = "206"
            Case "007"
                result = "205"
            Case "008"
                result = "507"
            Case "009"
                result = "111"
            Case "010"
                result = "000"
            Case "012"
                result = "506"
            Case "013"
                result = "901"
            Case "014"
                result = "714"
            Case "015"
                result = "900"
            Case "901"
                result = "000"
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Counts how many elements of array1 also appear in array2, using Equals through
    ''' Array.IndexOf. A value repeated in array1 is counted each time. If either array is Nothing
    ''' the count is 0.
    ''' </summary>
    Public Shared Function Compare(ByVal array1() As Object, ByVal array2() As Object) As Int32
        Dim occur As Int32 = 0
        If array1 Is Nothing Or array2 Is Nothing Then
            occur = 0
        Else
            For Each x As Object In array1
                If Not Array.IndexOf(array2, x) = -1 Then
                    occur += 1
                End If
            Next
        End If
        Return occur
    End Function

    ''' <summary>
    ''' Same count as Compare, but the second set can be passed as loose arguments.
    ''' </summary>
    Public Shared Function Compare2(ByVal array1() As Object, ByVal ParamArray array2() As Object) As Int32
        Dim occur As Int32 = 0
        If array1 Is Nothing Or array2 Is Nothing Then
            occur = 0
        Else
            For Each x As Object In array1
                If Not Array.IndexOf(array2, x) = -1 Then
                    occur += 1
                End If
            Next
        End If
        Return occur
    End Function

    ''' <summary>
    ''' Strips every character matched by re, e.g. a tab in "a\tb" gives "ab". When anything is
    ''' removed, the original text is written to the console.
    ''' </summary>
    Public Shared Function CleanInvalidUTF8Chars(ByVal text As String) As String
        Dim cleanstr As String
        cleanstr = Regex.Replace(text, re, "")
        If text <> cleanstr Then Console.WriteLine(text)
        Return cleanstr
    End Function

    ''' <summary>
    ''' False when the text contains a single quote or a square bracket, the same set the
    ''' CustomEvent handlers block.
    ''' </summary>
    Public Shared Function IsValidSqlParam(ByVal text As String) As Boolean
        Dim re As String = "['\[\]]"
        Return Not Regex.IsMatch(text, re)
    End Function

    Public Shared Function isValidDoctorCode(ByVal text As String) As Boolean
        ' Accepts one of the two letters shown, an optional dot, then one or more digits and
        ' nothing else. In .NET "$" also allows a single trailing newline.
        Dim re As String = "^[วท]\.?[0-9]+$"
        Return Regex.IsMatch(text, re)
    End Function

    Public Shared Sub Log(ByVal ex As Exception)
        ' Writes the time, the message, a newline, then the stack trace through the shared
        ' listener.
        _log.WriteLine(String.Format("{0} {1}{3}{2}", Now, ex.Message, ex.StackTrace, vbNewLine))
    End Sub

End Class

' Turns a whole number supplied as text into Chinese financial numerals, inside the form class
' 感謝狀. The one function first normalizes the text through a Long. It then reads the resulting
' decimal string one character per position and picks a hand-written branch for the digit count,
' from one to fourteen. Each branch writes the number from left to right in groups headed by 兆, 億
' and 萬, followed by the final four digits. Inside each group it picks a fixed concatenation
' pattern based on which positions hold zero. The function reads and writes nothing outside its
' own locals, so it can be called at any time and in any order.
Namespace RALSATEC
Partial Public Class 感謝狀
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the financial-numeral spelling of the integer in 輸入文本, or an empty string when the
    ''' normalized number has more than fourteen digits, because only lengths 1 to 14 have a branch.
    ''' Digits become 零壹貳參肆伍陸柒捌玖 through 大寫, and positions are marked with 拾, 百, 千, 萬, 億 and 兆.
    ''' Inside a group, a run of zeros before a nonzero digit becomes one 零, and zeros at the end of
    ''' a group add nothing. A tens digit of one is still written, so 15 gives 壹拾伍 and 1005 gives
    ''' 壹千零伍.
    ''' </summary>
    Private Function 大寫轉換(ByVal 輸入文本 As String) As String
        ' Lookup from a decimal digit to its numeral; indexes 0 to 9 are filled below. The
        ' branches pass digit characters such as 第(3) or 出力 straight in as indexes, so every
        ' lookup depends on VB's implicit String-to-Integer conversion of a one-character digit
        ' string.
        Dim 大寫() As String
        Dim 零角() As String
        Dim 暫存() As String
        Dim 備份() As String
        ' The unit markers are cleared here and given their characters below. 佰 holds 百 and 仟
        ' holds 千, so hundreds and thousands appear in the ordinary characters while the digits
        ' use the formal set. 零 is the separator written where skipped zero positions lie before a
        ' nonzero digit.
        Dim 備用1, 備用2, 零, 拾, 佰, 仟, 萬, 億, 兆 As String
        ' Accumulates the result from the leftmost group to the rightmost. It starts empty, and
        ' that empty value is what comes back when no length branch below matches.
        Dim 大寫金額字符串 As String = ""

        零 = ""
        拾 = ""
        佰 = ""
        仟 = ""
        萬 = ""
        備用1 = ""
        億 = ""
        備用2 = ""
        兆 = ""


        ' ReDim gives 大寫 indexes 0 through 20, and only 0 to 9 receive numerals, one for each
        ' single decimal digit that can index it.
        ReDim 大寫(20)
        ReDim 零角(9)
        ReDim 備份(1)
        ReDim 暫存(1)

        大寫(0) = "零"
        大寫(1) = "壹"
        大寫(2) = "貳"
        大寫(3) = "參"
        大寫(4) = "肆"
        大寫(5) = "伍"
        大寫(6) = "陸"
        大寫(7) = "柒"
        大寫(8) = "捌"
        大寫(9) = "玖"

        零 = "零"
        拾 = "拾"
        佰 = "百"
        仟 = "千"
        萬 = "萬"
        億 = "億"
        兆 = "兆"

        ' Number of digits after normalization. It alone decides which branch builds the result,
        ' and each branch hard-codes the unit of every position for that particular length.
        Dim length As Integer
        ' 第(k) holds the k-th digit counted from the left, as a one-character string; index 0 is
        ' never assigned. Positions at or beyond the number's length stay Nothing. Each branch
        ' reads only positions below its length and takes the ones digit from 出力 instead.
        Dim 第() As String
        ' The implicit String-to-Long conversion strips leading zeros, so "00120" becomes 120 and
        ' is spelled as a three-digit number. Text that does not convert raises an exception here,
        ' before any output is built. A negative value would leave "-" as the first character of
        ' num, which cannot index 大寫, so the input is expected to be a non-negative integer.
        Dim N As Long = 輸入文本
        ' Long.ToString yields plain decimal digits with no group separators, which is what lets
        ' Left, Mid and Right below pick out single digits by position.
        Dim num As String = N.ToString
        length = num.Length
        ' Holds the ones digit. For up to thirteen digits it repeats 第(length), but for fourteen
        ' digits it is the only place the last digit is kept, because 第 stops at index 13.
        Dim 出力 As String

        ' Indexes 0 to 13 are enough for the longest handled number: its fourteen positions fit as
        ' 第(1) to 第(13) plus 出力.
        ReDim 第(13)

        第(1) = Microsoft.VisualBasic.Left(num, 1)
        出力 = Microsoft.VisualBasic.Right(num, 1)

        ' Each of these guards copies the next digit only when the number reaches that position.
        ' Mid would return an empty string past the end; the guards keep those slots Nothing
        ' instead, and no branch reads them.
        If length >= 2 Then
            第(2) = Mid(num, 2, 1)
        End If

        If length >= 3 Then
            第(3) = Mid(num, 3, 1)
        End If

        If length >= 4 Then
            第(4) = Mid(num, 4, 1)
        End If

        If length >= 5 Then
            第(5) = Mid(num, 5, 1)
        End If
        If length >= 6 Then
            第(6) = Mid(num, 6, 1)
        End If
        If length >= 7 Then
            第(7) = Mid(num, 7, 1)
        End If
        If length >= 8 Then
            第(8) = Mid(num, 8, 1)
        End If
        If length >= 9 Then
            第(9) = Mid(num, 9, 1)
        End If
        If length >= 10 Then
            第(10) = Mid(num, 10, 1)
        End If
        If length >= 11 Then
            第(11) = Mid(num, 11, 1)
        End If
        If length >= 12 Then
            第(12) = Mid(num, 12, 1)
        End If
        ' For a thirteen-digit number this copies the same digit as 出力, and the thirteen-digit
        ' branch reads the ones place from 出力, not from 第(13).
        If length >= 13 Then
            第(13) = Mid(num, 13, 1)
        End If


        ' A single digit is looked up with the original text rather than 第(1). This still works
        ' for padded input because the whole string is converted to the index: "007" gives N = 7
        ' and length 1, and 大寫("007") resolves to index 7, 柒. Zero also takes this path and comes
        ' back as 零, the only result that is 零 alone.
        If length = 1 Then '輸入長度為1碼
            大寫金額字符串 = 大寫(輸入文本)
        ElseIf length = 2 Then

            ' Two digits: the tens digit is always written with its numeral before 拾, so 10 gives
            ' 壹拾 and 15 gives 壹拾伍; a zero ones digit adds nothing.
            If 出力 = "0" Then
                大寫金額字符串 = 大寫(第(1)) & 拾
            Else
                大寫金額字符串 = 大寫(第(1)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 3 Then '輸入長度為3碼

            大寫金額字符串 = 大寫(第(1)) & 佰

            ' Three digits: the hundreds are already written, and the four combinations of a zero
            ' or nonzero tens and ones decide the rest. A zero tens between nonzero neighbours
            ' becomes one 零: 305 gives 參百零伍, 350 gives 參百伍拾 and 300 stays 參百.
            If 第(2) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(2) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(2) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 拾
            ElseIf 第(2) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 4 Then '輸入長度為4碼

            大寫金額字符串 = 大寫(第(1)) & 仟

            ' Four digits: the eight zero/nonzero combinations of hundreds, tens and ones are
            ' listed one by one, and the first matching condition supplies the tail after the
            ' thousands. Consecutive zeros collapse into a single 零 and trailing zeros are
            ' dropped: 1005 gives 壹千零伍, 1050 gives 壹千零伍拾, 1500 gives 壹千伍百 and 1505 gives 壹千伍百零伍.
            If 第(2) = "0" And 第(3) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(2) = "0" And 第(3) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(2) = "0" And 第(3) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 拾 & 大寫(出力)
            ElseIf 第(2) = "0" And 第(3) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 拾
            ElseIf 第(2) <> "0" And 第(3) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰
            ElseIf 第(2) <> "0" And 第(3) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 大寫(第(3)) & 拾
            ElseIf 第(2) <> "0" And 出力 <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 大寫(第(3)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 5 Then '輸入長度為5碼

            大寫金額字符串 = 大寫(第(1)) & 萬

            ' Five digits: after the leading digit and 萬, the remaining four positions form a full
            ' thousands-to-ones group with sixteen listed patterns. A zero thousands followed by
            ' anything nonzero opens the group with 零, and each later gap before a nonzero digit
            ' adds one more. For 10203 the branch writes 壹萬, then matches 0,2,0,3 to 零 貳百 零 參,
            ' giving 壹萬零貳百零參; 10000 hits the all-zero case and stays 壹萬.
            If 第(2) = "0" And 第(3) = "0" And 第(4) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 拾
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 拾 & 大寫(出力)
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 大寫(出力)
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 零 & 大寫(第(4)) & 拾
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 零 & 大寫(第(4)) & 拾 & 大寫(出力)
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 6 Then '輸入長度為6碼

            ' Six digits: the first two form the tens and ones of the 萬 group, and a zero second
            ' digit is left out before 萬. 120000 begins 壹拾貳萬 and 100000 begins 壹拾萬.
            If 第(2) = "0" Then
                大寫金額字符串 = 大寫(第(1)) & 拾 & 萬
            Else
                大寫金額字符串 = 大寫(第(1)) & 拾 & 大寫(第(2)) & 萬
            End If

            ' The last four digits use the same sixteen patterns as the five-digit branch, now on
            ' 第(3), 第(4), 第(5) and 出力. For 120305 the branch writes 壹拾貳萬, then matches 0,3,0,5 to
            ' 零 參百 零 伍, giving 壹拾貳萬零參百零伍.
            If 第(3) = "0" And 第(4) = "0" And 第(5) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 拾
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 拾 & 大寫(出力)
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 大寫(出力)
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 零 & 大寫(第(5)) & 拾
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 零 & 大寫(第(5)) & 拾 & 大寫(出力)
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 7 Then
            大寫金額字符串 = (大寫(第(1)) & 佰)

            ' Seven digits: the first three form the 萬 group. Each of these four cases ends with 萬
            ' because the leading digit is nonzero. A zero tens with a nonzero ones inserts 零, so
            ' 3050000 begins 參百零伍萬.
            If 第(2) = "0" And 第(3) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 拾 & 萬
            ElseIf 第(2) <> "0" And 第(3) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 拾 & 大寫(第(3)) & 萬
            End If

            ' The final four digits repeat the sixteen-pattern group on 第(4) to 第(6) and 出力.
            ' Because that group opens with 零 when its thousands digit is zero, 1000001 gives
            ' 壹百萬零壹.
            If 第(4) = "0" And 第(5) = "0" And 第(6) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 拾
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 拾 & 大寫(出力)
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾 & 大寫(出力)
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 零 & 大寫(第(6)) & 拾
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 零 & 大寫(第(6)) & 拾 & 大寫(出力)
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 8 Then
            大寫金額字符串 = (大寫(第(1)) & 仟)

            ' Eight digits: the 萬 group has four digits with its thousands taken from 第(1), and
            ' each of the eight patterns ends with 萬. 10020000 reaches the case where 第(2) and
            ' 第(3) are zero and gives 壹千零貳萬.
            If 第(2) = "0" And 第(3) = "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 萬
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 拾 & 大寫(第(4)) & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 拾 & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 零 & 大寫(第(4)) & 萬
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 大寫(第(3)) & 拾 & 萬
            ElseIf 第(2) <> "0" And 第(4) <> "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 大寫(第(3)) & 拾 & 大寫(第(4)) & 萬
            End If

            ' Lower four digits, 第(5) to 第(7) and 出力. For 20004000 the block above writes 貳千萬,
            ' then 4,0,0,0 matches the thousands-only pattern, giving 貳千萬肆千.
            If 第(5) = "0" And 第(6) = "0" And 第(7) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(5) = "0" And 第(6) = "0" And 第(7) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(5) = "0" And 第(6) = "0" And 第(7) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 拾
            ElseIf 第(5) = "0" And 第(6) = "0" And 第(7) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 拾 & 大寫(出力)
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾 & 大寫(出力)
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 零 & 大寫(第(7)) & 拾
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 零 & 大寫(第(7)) & 拾 & 大寫(出力)
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 9 Then
            大寫金額字符串 = (大寫(第(1)) & 億)

            ' Nine digits: 第(1) carries 億, and 第(2) to 第(5) form the 萬 group. When all four are
            ' zero the group adds nothing at all, not even 萬; otherwise 萬 closes it. 100050000
            ' gives 壹億, then 0,0,0,5 as 零伍萬, for 壹億零伍萬.
            If 第(2) = "0" And 第(3) = "0" And 第(4) = "0" And 第(5) = "0" Then
                'Nothing
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 萬
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 拾 & 萬
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 拾 & 大寫(第(5)) & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 零 & 大寫(第(5)) & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 萬
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) <> "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 大寫(第(5)) & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) = "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 零 & 大寫(第(5)) & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 零 & 大寫(第(4)) & 拾 & 萬
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 零 & 大寫(第(4)) & 拾 & 大寫(第(5)) & 萬
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 萬
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 零 & 大寫(第(5)) & 萬
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 萬
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) <> "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 大寫(第(5)) & 萬
            End If

            ' Lower four digits, 第(6) to 第(8) and 出力. When the 萬 group above writes nothing, the 零
            ' that opens this group is the only separator, so 100000001 gives 壹億零壹.
            If 第(6) = "0" And 第(7) = "0" And 第(8) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(6) = "0" And 第(7) = "0" And 第(8) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(6) = "0" And 第(7) = "0" And 第(8) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 拾
            ElseIf 第(6) = "0" And 第(7) = "0" And 第(8) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 拾 & 大寫(出力)
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾 & 大寫(出力)
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 零 & 大寫(第(8)) & 拾
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 零 & 大寫(第(8)) & 拾 & 大寫(出力)
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾 & 大寫(出力)
            End If

        ElseIf length = 10 Then
            ' Ten digits: the first two are the tens and ones of the 億 group, and 億 follows in
            ' both cases. 1200000000 gives 壹拾貳億 and 1000000000 gives 壹拾億.
            If 第(2) = "0" Then
                大寫金額字符串 = 大寫(第(1)) & 拾 & 億
            Else
                大寫金額字符串 = 大寫(第(1)) & 拾 & 大寫(第(2)) & 億
            End If

            ' 萬 group for ten digits, 第(3) to 第(6), with the same sixteen patterns as the
            ' nine-digit 萬 group and nothing written when all four are zero. For 1000300000 the
            ' branch writes 壹拾億, then 0,0,3,0 as 零參拾萬.
            If 第(3) = "0" And 第(4) = "0" And 第(5) = "0" And 第(6) = "0" Then
                'Nothing
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 萬
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 拾 & 萬
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 拾 & 大寫(第(6)) & 萬
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 萬
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 零 & 大寫(第(6)) & 萬
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 萬
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 大寫(第(6)) & 萬
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 萬
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 零 & 大寫(第(6)) & 萬
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 零 & 大寫(第(5)) & 拾 & 萬
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 零 & 大寫(第(5)) & 拾 & 大寫(第(6)) & 萬
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 萬
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 零 & 大寫(第(6)) & 萬
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 萬
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) <> "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 大寫(第(6)) & 萬
            End If

            ' Final four digits, 第(7) to 第(9) and 出力, in the same sixteen-pattern form used for
            ' every length from five upward.
            If 第(7) = "0" And 第(8) = "0" And 第(9) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(7) = "0" And 第(8) = "0" And 第(9) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(7) = "0" And 第(8) = "0" And 第(9) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 拾
            ElseIf 第(7) = "0" And 第(8) = "0" And 第(9) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 拾 & 大寫(出力)
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾 & 大寫(出力)
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 零 & 大寫(第(9)) & 拾
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 零 & 大寫(第(9)) & 拾 & 大寫(出力)
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾 & 大寫(出力)
            End If
        ElseIf length = 11 Then
            大寫金額字符串 = (大寫(第(1)) & 佰)

            ' Eleven digits: three leading digits form the 億 group. Each of the four cases ends
            ' with 億, so 10000000000 gives 壹百億.
            If 第(2) = "0" And 第(3) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 億
            ElseIf 第(2) = "0" And 第(3) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 億
            ElseIf 第(2) <> "0" And 第(3) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 拾 & 億
            ElseIf 第(2) <> "0" And 第(3) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 拾 & 大寫(第(3)) & 億
            End If

            ' 萬 group on 第(4) to 第(7). It writes nothing when all four are zero, is otherwise
            ' closed by 萬, and starts with 零 when 第(4) is zero.
            If 第(4) = "0" And 第(5) = "0" And 第(6) = "0" And 第(7) = "0" Then
                'Nothing
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) = "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 萬
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 拾 & 萬
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 拾 & 大寫(第(7)) & 萬
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 萬
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 零 & 大寫(第(7)) & 萬
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾 & 萬
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾 & 大寫(第(7)) & 萬
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 萬
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 零 & 大寫(第(7)) & 萬
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 零 & 大寫(第(6)) & 拾 & 萬
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 零 & 大寫(第(6)) & 拾 & 大寫(第(7)) & 萬
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 萬
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 零 & 大寫(第(7)) & 萬
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) <> "0" And 第(7) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾 & 萬
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) <> "0" And 第(7) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 仟 & 大寫(第(5)) & 佰 & 大寫(第(6)) & 拾 & 大寫(第(7)) & 萬
            End If

            ' Final four digits, 第(8) to 第(10) and 出力, spelled with the same sixteen patterns as
            ' the shorter lengths.
            If 第(8) = "0" And 第(9) = "0" And 第(10) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(8) = "0" And 第(9) = "0" And 第(10) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(8) = "0" And 第(9) = "0" And 第(10) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 拾
            ElseIf 第(8) = "0" And 第(9) = "0" And 第(10) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 拾 & 大寫(出力)
            ElseIf 第(8) = "0" And 第(9) <> "0" And 第(10) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 佰
            ElseIf 第(8) = "0" And 第(9) <> "0" And 第(10) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(8) = "0" And 第(9) <> "0" And 第(10) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 佰 & 大寫(第(10)) & 拾
            ElseIf 第(8) = "0" And 第(9) <> "0" And 第(10) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 佰 & 大寫(第(10)) & 拾 & 大寫(出力)
            ElseIf 第(8) <> "0" And 第(9) = "0" And 第(10) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟
            ElseIf 第(8) <> "0" And 第(9) = "0" And 第(10) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(8) <> "0" And 第(9) = "0" And 第(10) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 零 & 大寫(第(10)) & 拾
            ElseIf 第(8) <> "0" And 第(9) = "0" And 第(10) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 零 & 大寫(第(10)) & 拾 & 大寫(出力)
            ElseIf 第(8) <> "0" And 第(9) <> "0" And 第(10) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 大寫(第(9)) & 佰
            ElseIf 第(8) <> "0" And 第(9) <> "0" And 第(10) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 大寫(第(9)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(8) <> "0" And 第(9) <> "0" And 第(10) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 大寫(第(9)) & 佰 & 大寫(第(10)) & 拾
            ElseIf 第(8) <> "0" And 第(9) <> "0" And 第(10) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(8)) & 仟 & 大寫(第(9)) & 佰 & 大寫(第(10)) & 拾 & 大寫(出力)
            End If
        ElseIf length = 12 Then
            大寫金額字符串 = (大寫(第(1)) & 仟)

            ' Twelve digits: the 億 group has four digits with 第(1) as its thousands, and every
            ' pattern closes with 億. 100200000000 takes the case where 第(2) and 第(3) are zero and
            ' begins 壹千零貳億.
            If 第(2) = "0" And 第(3) = "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 億
            ElseIf 第(2) = "0" And 第(3) = "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 億
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 拾 & 大寫(第(4)) & 億
            ElseIf 第(2) = "0" And 第(3) <> "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(3)) & 拾 & 億
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 億
            ElseIf 第(2) <> "0" And 第(3) = "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 零 & 大寫(第(4)) & 億
            ElseIf 第(2) <> "0" And 第(3) <> "0" And 第(4) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 大寫(第(3)) & 拾 & 億
            ElseIf 第(2) <> "0" And 第(4) <> "0" And 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 佰 & 大寫(第(3)) & 拾 & 大寫(第(4)) & 億
            End If

            ' 萬 group on 第(5) to 第(8). 100000010000 gives 壹千億 above, then 0,0,0,1 here as 零壹萬.
            If 第(5) = "0" And 第(6) = "0" And 第(7) = "0" And 第(8) = "0" Then
                'Nothing
            ElseIf 第(5) = "0" And 第(6) = "0" And 第(7) = "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 萬
            ElseIf 第(5) = "0" And 第(6) = "0" And 第(7) <> "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 拾 & 萬
            ElseIf 第(5) = "0" And 第(6) = "0" And 第(7) <> "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 拾 & 大寫(第(8)) & 萬
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) = "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 萬
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) = "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 零 & 大寫(第(8)) & 萬
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) <> "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾 & 萬
            ElseIf 第(5) = "0" And 第(6) <> "0" And 第(7) <> "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾 & 大寫(第(8)) & 萬
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) = "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 萬
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) = "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 零 & 大寫(第(8)) & 萬
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) <> "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 零 & 大寫(第(7)) & 拾 & 萬
            ElseIf 第(5) <> "0" And 第(6) = "0" And 第(7) <> "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 零 & 大寫(第(7)) & 拾 & 大寫(第(8)) & 萬
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) = "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 萬
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) = "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 零 & 大寫(第(8)) & 萬
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) <> "0" And 第(8) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾 & 萬
            ElseIf 第(5) <> "0" And 第(6) <> "0" And 第(7) <> "0" And 第(8) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(5)) & 仟 & 大寫(第(6)) & 佰 & 大寫(第(7)) & 拾 & 大寫(第(8)) & 萬
            End If

            ' Final four digits, 第(9) to 第(11) and 出力, spelled with the same sixteen patterns.
            If 第(9) = "0" And 第(10) = "0" And 第(11) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(9) = "0" And 第(10) = "0" And 第(11) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(9) = "0" And 第(10) = "0" And 第(11) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(11)) & 拾
            ElseIf 第(9) = "0" And 第(10) = "0" And 第(11) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(11)) & 拾 & 大寫(出力)
            ElseIf 第(9) = "0" And 第(10) <> "0" And 第(11) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 佰
            ElseIf 第(9) = "0" And 第(10) <> "0" And 第(11) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(9) = "0" And 第(10) <> "0" And 第(11) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 佰 & 大寫(第(11)) & 拾
            ElseIf 第(9) = "0" And 第(10) <> "0" And 第(11) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 佰 & 大寫(第(11)) & 拾 & 大寫(出力)
            ElseIf 第(9) <> "0" And 第(10) = "0" And 第(11) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟
            ElseIf 第(9) <> "0" And 第(10) = "0" And 第(11) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(9) <> "0" And 第(10) = "0" And 第(11) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 零 & 大寫(第(11)) & 拾
            ElseIf 第(9) <> "0" And 第(10) = "0" And 第(11) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 零 & 大寫(第(11)) & 拾 & 大寫(出力)
            ElseIf 第(9) <> "0" And 第(10) <> "0" And 第(11) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 大寫(第(10)) & 佰
            ElseIf 第(9) <> "0" And 第(10) <> "0" And 第(11) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 大寫(第(10)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(9) <> "0" And 第(10) <> "0" And 第(11) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 大寫(第(10)) & 佰 & 大寫(第(11)) & 拾
            ElseIf 第(9) <> "0" And 第(10) <> "0" And 第(11) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(9)) & 仟 & 大寫(第(10)) & 佰 & 大寫(第(11)) & 拾 & 大寫(出力)
            End If
        ElseIf length = 13 Then
            大寫金額字符串 = (大寫(第(1)) & 兆)
            ' Thirteen digits: after 兆, this step writes the thousands place of the 億 group. When
            ' 第(2) is zero but the hundreds digit 第(3) is not, it adds the 零 that separates 兆 from
            ' that hundreds digit, so 1030000000000 gives 壹兆零參百億. When both are zero, the 零 comes
            ' from the branch below instead, as in 1000500000000, which gives 壹兆零伍億.
            If 第(2) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(2)) & 仟
            ElseIf 第(3) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零
            End If
            ' For thirteen digits, 第(1) carries 兆, and 第(3) to 第(5) are the hundreds, tens and
            ' ones of the 億 group. 億 is appended unless 第(2) to 第(5) are all zero.
            If 第(3) = "0" And 第(4) = "0" And 第(5) = "0" Then
                ' For example, 1200000000000 writes 壹兆貳千 above and closes it here with 億, giving
                ' 壹兆貳千億, while 1000000000000 stays 壹兆.
                If 第(2) <> "0" Then 大寫金額字符串 = 大寫金額字符串 & 億
            ElseIf 第(3) = "0" And 第(4) = "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 億
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 拾 & 大寫(第(5)) & 億
            ElseIf 第(3) = "0" And 第(4) <> "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(4)) & 拾 & 億
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 佰 & 億
            ElseIf 第(3) <> "0" And 第(4) = "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 佰 & 零 & 大寫(第(5)) & 億
            ElseIf 第(3) <> "0" And 第(4) <> "0" And 第(5) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 億
            ElseIf 第(3) <> "0" And 第(5) <> "0" And 第(5) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 佰 & 大寫(第(4)) & 拾 & 大寫(第(5)) & 億
            End If

            ' 萬 group for thirteen digits, 第(6) to 第(9), in the same sixteen-pattern form as the
            ' shorter lengths.
            If 第(6) = "0" And 第(7) = "0" And 第(8) = "0" And 第(9) = "0" Then
                'Nothing
            ElseIf 第(6) = "0" And 第(7) = "0" And 第(8) = "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 萬
            ElseIf 第(6) = "0" And 第(7) = "0" And 第(8) <> "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 拾 & 萬
            ElseIf 第(6) = "0" And 第(7) = "0" And 第(8) <> "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 拾 & 大寫(第(9)) & 萬
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) = "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 萬
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) = "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 零 & 大寫(第(9)) & 萬
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) <> "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾 & 萬
            ElseIf 第(6) = "0" And 第(7) <> "0" And 第(8) <> "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾 & 大寫(第(9)) & 萬
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) = "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 萬
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) = "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 零 & 大寫(第(9)) & 萬
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) <> "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 零 & 大寫(第(8)) & 拾 & 萬
            ElseIf 第(6) <> "0" And 第(7) = "0" And 第(8) <> "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 零 & 大寫(第(8)) & 拾 & 大寫(第(9)) & 萬
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) = "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 萬
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) = "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 零 & 大寫(第(9)) & 萬
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) <> "0" And 第(9) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾 & 萬
            ElseIf 第(6) <> "0" And 第(7) <> "0" And 第(8) <> "0" And 第(9) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(6)) & 仟 & 大寫(第(7)) & 佰 & 大寫(第(8)) & 拾 & 大寫(第(9)) & 萬
            End If

            ' Final four digits, 第(10) to 第(12) and 出力. Traced in full, 1234567890123 gives 壹兆,
            ' then 貳千 and 參百肆拾伍億, then 陸千柒百捌拾玖萬, and here 0,1,2,3 as 零壹百貳拾參, so the result is
            ' 壹兆貳千參百肆拾伍億陸千柒百捌拾玖萬零壹百貳拾參.
            If 第(10) = "0" And 第(11) = "0" And 第(12) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(10) = "0" And 第(11) = "0" And 第(12) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(10) = "0" And 第(11) = "0" And 第(12) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(12)) & 拾
            ElseIf 第(10) = "0" And 第(11) = "0" And 第(12) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(12)) & 拾 & 大寫(出力)
            ElseIf 第(10) = "0" And 第(11) <> "0" And 第(12) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(11)) & 佰
            ElseIf 第(10) = "0" And 第(11) <> "0" And 第(12) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(11)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(10) = "0" And 第(11) <> "0" And 第(12) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(11)) & 佰 & 大寫(第(12)) & 拾
            ElseIf 第(10) = "0" And 第(11) <> "0" And 第(12) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(11)) & 佰 & 大寫(第(12)) & 拾 & 大寫(出力)
            ElseIf 第(10) <> "0" And 第(11) = "0" And 第(12) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟
            ElseIf 第(10) <> "0" And 第(11) = "0" And 第(12) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(10) <> "0" And 第(11) = "0" And 第(12) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 零 & 大寫(第(12)) & 拾
            ElseIf 第(10) <> "0" And 第(11) = "0" And 第(12) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 零 & 大寫(第(12)) & 拾 & 大寫(出力)
            ElseIf 第(10) <> "0" And 第(11) <> "0" And 第(12) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 大寫(第(11)) & 佰
            ElseIf 第(10) <> "0" And 第(11) <> "0" And 第(12) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 大寫(第(11)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(10) <> "0" And 第(11) <> "0" And 第(12) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 大寫(第(11)) & 佰 & 大寫(第(12)) & 拾
            ElseIf 第(10) <> "0" And 第(11) <> "0" And 第(12) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(10)) & 仟 & 大寫(第(11)) & 佰 & 大寫(第(12)) & 拾 & 大寫(出力)
            End If
        ElseIf length = 14 Then
            ' Fourteen digits: the first two are the tens and ones of 兆, so 10000000000000 begins
            ' 壹拾兆 and 12000000000000 begins 壹拾貳兆.
            If 第(2) = "0" Then
                大寫金額字符串 = (大寫(第(1)) & 拾 & 兆)
            Else
                大寫金額字符串 = (大寫(第(1)) & 拾 & 大寫(第(2)) & 兆)
            End If
            ' This step does the same job as the thirteen-digit one, one position later. 第(3) is
            ' the thousands of the 億 group, and a lone 零 is added when it is zero but 第(4) is not,
            ' so 10030000000000 gives 壹拾兆零參百億.
            If 第(3) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(3)) & 仟
            ElseIf 第(4) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零
            End If

            ' The 億 group continues with 第(4) to 第(6), and 億 is appended unless 第(3) to 第(6) are all zero.
            If 第(4) = "0" And 第(5) = "0" And 第(6) = "0" Then
                ' For example, 12300000000000 writes 壹拾貳兆參千 above and closes it here with 億,
                ' giving 壹拾貳兆參千億.
                If 第(3) <> "0" Then 大寫金額字符串 = 大寫金額字符串 & 億
            ElseIf 第(4) = "0" And 第(5) = "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(6)) & 億
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 拾 & 大寫(第(6)) & 億
            ElseIf 第(4) = "0" And 第(5) <> "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(5)) & 拾 & 億
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 佰 & 億
            ElseIf 第(4) <> "0" And 第(5) = "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 佰 & 零 & 大寫(第(6)) & 億
            ElseIf 第(4) <> "0" And 第(5) <> "0" And 第(6) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 億
            ElseIf 第(4) <> "0" And 第(6) <> "0" And 第(6) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(4)) & 佰 & 大寫(第(5)) & 拾 & 大寫(第(6)) & 億
            End If

            ' 萬 group on 第(7) to 第(10). It writes nothing when all four are zero and is otherwise
            ' ended with 萬.
            If 第(7) = "0" And 第(8) = "0" And 第(9) = "0" And 第(10) = "0" Then
                'Nothing
            ElseIf 第(7) = "0" And 第(8) = "0" And 第(9) = "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(10)) & 萬
            ElseIf 第(7) = "0" And 第(8) = "0" And 第(9) <> "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 拾 & 萬
            ElseIf 第(7) = "0" And 第(8) = "0" And 第(9) <> "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(9)) & 拾 & 大寫(第(10)) & 萬
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) = "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 萬
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) = "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 零 & 大寫(第(10)) & 萬
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) <> "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾 & 萬
            ElseIf 第(7) = "0" And 第(8) <> "0" And 第(9) <> "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾 & 大寫(第(10)) & 萬
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) = "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 萬
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) = "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 零 & 大寫(第(10)) & 萬
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) <> "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 零 & 大寫(第(9)) & 拾 & 萬
            ElseIf 第(7) <> "0" And 第(8) = "0" And 第(9) <> "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 零 & 大寫(第(9)) & 拾 & 大寫(第(10)) & 萬
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) = "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 萬
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) = "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 零 & 大寫(第(10)) & 萬
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) <> "0" And 第(10) = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾 & 萬
            ElseIf 第(7) <> "0" And 第(8) <> "0" And 第(9) <> "0" And 第(10) <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(7)) & 仟 & 大寫(第(8)) & 佰 & 大寫(第(9)) & 拾 & 大寫(第(10)) & 萬
            End If

            ' Final group on 第(11) to 第(13) and 出力, where 出力 is the fourteenth digit, which is
            ' held nowhere in 第.
            If 第(11) = "0" And 第(12) = "0" And 第(13) = "0" And 出力 = "0" Then
                'Nothing
            ElseIf 第(11) = "0" And 第(12) = "0" And 第(13) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(出力)
            ElseIf 第(11) = "0" And 第(12) = "0" And 第(13) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(13)) & 拾
            ElseIf 第(11) = "0" And 第(12) = "0" And 第(13) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(13)) & 拾 & 大寫(出力)
            ElseIf 第(11) = "0" And 第(12) <> "0" And 第(13) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(12)) & 佰
            ElseIf 第(11) = "0" And 第(12) <> "0" And 第(13) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(12)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(11) = "0" And 第(12) <> "0" And 第(13) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(12)) & 佰 & 大寫(第(13)) & 拾
            ElseIf 第(11) = "0" And 第(12) <> "0" And 第(13) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 零 & 大寫(第(12)) & 佰 & 大寫(第(13)) & 拾 & 大寫(出力)
            ElseIf 第(11) <> "0" And 第(12) = "0" And 第(13) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟
            ElseIf 第(11) <> "0" And 第(12) = "0" And 第(13) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 零 & 大寫(出力)
            ElseIf 第(11) <> "0" And 第(12) = "0" And 第(13) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 零 & 大寫(第(13)) & 拾
            ElseIf 第(11) <> "0" And 第(12) = "0" And 第(13) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 零 & 大寫(第(13)) & 拾 & 大寫(出力)
            ElseIf 第(11) <> "0" And 第(12) <> "0" And 第(13) = "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 大寫(第(12)) & 佰
            ElseIf 第(11) <> "0" And 第(12) <> "0" And 第(13) = "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 大寫(第(12)) & 佰 & 零 & 大寫(出力)
            ElseIf 第(11) <> "0" And 第(12) <> "0" And 第(13) <> "0" And 出力 = "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 大寫(第(12)) & 佰 & 大寫(第(13)) & 拾
            ElseIf 第(11) <> "0" And 第(12) <> "0" And 第(13) <> "0" And 出力 <> "0" Then
                大寫金額字符串 = 大寫金額字符串 & 大寫(第(11)) & 仟 & 大寫(第(12)) & 佰 & 大寫(第(13)) & 拾 & 大寫(出力)
            End If
        End If
        ' Returns the built text. For numbers of fifteen or more digits, which a Long still
        ' allows, nothing was appended and the result is an empty string.
        Return 大寫金額字符串
    End Function

End Class
End Namespace

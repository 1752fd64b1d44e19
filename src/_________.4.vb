Namespace RALSATEC
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts a whole amount of up to 14 digits into formal uppercase numerals with place units.
    ''' The digits are split into four-digit groups from the right: ones, 萬, 億 and 兆. Within a
    ''' group, a run of zeros between two nonzero digits is written as one 零, and trailing zeros are
    ''' written as nothing. No currency unit is appended to the result.
    ''' </summary>
    Private Function 大寫轉換(ByVal 輸入文本 As String) As String
        ' s1 maps a digit to its formal numeral, and every branch gets its digit text only from
        ' here. The array has room for more than ten entries, but only indices 0 to 9 are filled
        ' below. Every index used is a single decimal digit, so each lookup lands on a filled slot
        ' and never returns Nothing.
        Dim s1() As String = New String(20) {}
        Dim s2() As String = New String(9) {}
        Dim m() As String = New String(1) {}
        Dim n() As String = New String(1) {}
        ' str1 holds the result as it is built. Each length branch first assigns it the leading
        ' digits with their unit, then appends the lower groups from the highest place down, so
        ' the order of the appends is the reading order. A length with no matching branch never
        ' touches it, which is how an over-long amount ends up as an empty result.
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim str3 As String = ""
        Dim str4 As String = ""
        Dim str5 As String = ""
        Dim str6 As String = ""
        Dim str9 As String = ""
        Dim str7 As String = ""
        Dim str8 As String = ""
        Dim str10 As String = ""
        ' t is the number of significant digits of the rounded amount, and it alone picks which
        ' length branch runs. A non-negative Long has at most 19 digits, so t can be from 1 to 19
        ' for input that converts. Only 1 to 14 have a branch.
        Dim t As Integer
        ' Each index in s1 equals the digit it spells. Calls like s1(v(k)) and s1(b) pass a
        ' one-character digit string as the index. That only compiles and runs because VB converts
        ' the string to an Integer implicitly, so this file depends on Option Strict being off.
        s1(0) = "零"
        s1(1) = "壹"
        s1(2) = "貳"
        s1(3) = "參"
        s1(4) = "肆"
        s1(5) = "伍"
        s1(6) = "陸"
        s1(7) = "柒"
        s1(8) = "捌"
        s1(9) = "玖"
        ' str2 is the single 零 written for a skipped run of zeros. str3 to str7 are the place
        ' units 拾, 百, 仟, 萬, 億 and 兆, and every branch below builds its text only from these and
        ' s1.
        str2 = "零"
        ' 拾, 百 and 仟 are reused inside every four-digit group, so the same three units appear
        ' under 兆, 億, 萬 and the ones group. Only the group unit written after a group's last place
        ' tells the groups apart. A unit is written only right after a nonzero digit, and an empty
        ' place never gets one.
        str3 = "拾"
        str4 = "百"
        str5 = "仟"
        ' 萬 closes the second group from the right. The five- to eight-digit branches always
        ' append it, because their leading digit sits in that group and is nonzero. From nine
        ' digits on, that group can be empty, so 萬 is appended only inside the nonzero cases of
        ' its table.
        str6 = "萬"
        ' str9 holds 億 and str7 holds 兆. The branches refer to them by these names, so any edit to
        ' a unit has to follow the variable names and not their numbering.
        str9 = "億"
        ' 兆 is used only by the thirteen- and fourteen-digit branches. These are the only lengths
        ' whose leading digit sits in the fourth group from the right.
        str7 = "兆"

        ' v(k) holds the k-th digit counted from the left, as a one-character string, and v(0) is
        ' never used. The array can stop at 13 because the last digit is always read from b. A
        ' 14-digit amount therefore never needs a v(14).
        Dim v(13) As String

        ' b receives the ones digit once. Every branch of two or more digits tests and spells that
        ' digit through b, which is why each ones-group table compares b where it would otherwise
        ' compare the last v slot.
        Dim b As String
        ' CLng throws InvalidCastException on empty or non-numeric text and OverflowException
        ' beyond the Long range. Fractional text is rounded, with halves going to the even number,
        ' so "2.5" becomes 2 and "3.5" becomes 4. The words always describe that rounded whole
        ' number.
        Dim inputNumberUpper As Long = CLng(輸入文本)  '輸入目前數字    

        ' Going through Long and back to text strips leading zeros, so "007" becomes "7". This
        ' keeps t equal to the number of significant digits, which is what picks the branch.
        Dim a As String = inputNumberUpper.ToString
        '數字長度
        t = a.Length  ' 數字長度
        ' Stripping leading zeros means v(1) is never "0" when t is 2 or more, so no head case
        ' tests it for zero. A negative amount puts the minus sign here instead. The first
        ' s1(v(1)) lookup in each branch then cannot turn "-" into an index and throws
        ' InvalidCastException, so only non-negative amounts produce text.
        v(1) = Strings.Left(a, 1)
        ' b is always the ones digit, whatever the length, so every branch takes the last digit
        ' from b rather than from v(t).
        b = Strings.Right(a, 1)

        ' Only positions that exist are filled, and positions past t stay Nothing. The branch
        ' chosen for length t reads only positions 1 to t-1 plus b, so those empty slots are never
        ' compared.
        If t >= 2 Then v(2) = Mid(a, 2, 1)
        ' Mid counts from 1, so v(k) is the k-th character of a. This matches the numbering the
        ' branches use, where v(1) is the highest place and larger indices move toward the ones
        ' digit.
        If t >= 3 Then v(3) = Mid(a, 3, 1)
        If t >= 4 Then v(4) = Mid(a, 4, 1)
        If t >= 5 Then v(5) = Mid(a, 5, 1)
        If t >= 6 Then v(6) = Mid(a, 6, 1)
        If t >= 7 Then v(7) = Mid(a, 7, 1)
        If t >= 8 Then v(8) = Mid(a, 8, 1)
        If t >= 9 Then v(9) = Mid(a, 9, 1)
        If t >= 10 Then v(10) = Mid(a, 10, 1)
        If t >= 11 Then v(11) = Mid(a, 11, 1)
        If t >= 12 Then v(12) = Mid(a, 12, 1)
        ' For a thirteen-digit amount v(13) equals b. That branch reads b instead, so only the
        ' fourteen-digit branch actually reads v(13).
        If t >= 13 Then v(13) = Mid(a, 13, 1)
        ' A single digit maps straight to its numeral, so 0 gives 零. This is the only path whose
        ' result starts or ends with 零.
        If t = 1 Then
            ' t = 1 means the rounded amount is 0 to 9. This lookup converts the original text
            ' again with CInt, which rounds halves to even just as CLng did, so it lands on the
            ' same digit. For example, "7.4" becomes 7 both times and gives 柒, and "-0.4" becomes
            ' 0 and gives 零.
            str1 = s1(CInt(輸入文本))
        Else
            ' Two digits keep the 壹 before 拾. For example, 10 gives 壹拾 and 15 gives 壹拾伍.
            If t = 2 Then
                ' b = "0" decides whether a numeral follows 拾. A zero ones digit writes nothing
                ' rather than a trailing 零, because 零 here would end the text.
                If b = "0" Then
                    ' A round tens amount ends at the unit. 20 gives 貳拾 and 90 gives 玖拾, with
                    ' nothing after 拾.
                    str1 = s1(v(1)) + str3
                Else
                    ' The tens digit is always spelled before 拾, with no short form that drops it.
                    ' So 37 gives 參拾柒 and 11 gives 壹拾壹.
                    str1 = s1(v(1)) + str3 + s1(b)
                End If
            Else
                ' Three digits give the hundreds unit, then tens and ones. For example, 105 gives
                ' 壹百零伍, 150 gives 壹百伍拾, and 100 gives 壹百.
                If t = 3 Then
                    ' The hundreds digit and 百 are written first in every case, and the four cases
                    ' below add only the tail after them. Their conditions cover all four
                    ' zero/nonzero patterns of the tens and ones digits, so exactly one runs. 800
                    ' takes the empty case and stays 捌百.
                    str1 = s1(v(1)) + str4
                    ' This empty branch is intended: an all-zero tail adds nothing, so the text
                    ' ends at the highest unit.
                    If v(2) = "0" And b = "0" Then

                    ElseIf v(2) = "0" And b <> "0" Then
                        ' One 零 stands in for the empty tens place between two written digits. So
                        ' 206 gives 貳百零陸, and 301 gives 參百零壹.
                        str1 = str1 + str2 + s1(b)
                    ElseIf v(2) <> "0" And b = "0" Then
                        ' A zero ones digit adds nothing after 拾, so 470 gives 肆百柒拾 with no
                        ' trailing 零.
                        str1 = str1 + s1(v(2)) + str3
                    ElseIf v(2) <> "0" And b <> "0" Then
                        ' With both lower digits nonzero, no place is skipped and no 零 is written.
                        ' 999 gives 玖百玖拾玖.
                        str1 = str1 + s1(v(2)) + str3 + s1(b)
                    End If
                Else
                    ' Four digits give the thousands unit, then a three-digit tail under the same
                    ' zero rule. For example, 1005 gives 壹仟零伍, 1050 gives 壹仟零伍拾, 1205 gives
                    ' 壹仟貳百零伍, and 1234 gives 壹仟貳百參拾肆.
                    If t = 4 Then
                        ' The thousands digit and 仟 are written first. The cases below read v(2),
                        ' v(3) and b as the hundreds, tens and ones digits. 4000 takes the
                        ' all-zero case and stays 肆仟.
                        str1 = s1(v(1)) + str5
                        ' The eight cases below cover every zero/nonzero pattern of the hundreds,
                        ' tens and ones digits. The first case (all zero) deliberately appends
                        ' nothing.
                        If v(2) = "0" And v(3) = "0" And b = "0" Then

                        ElseIf v(2) = "0" And v(3) = "0" And b <> "0" Then
                            ' The empty hundreds and tens places collapse into a single 零 before
                            ' the ones digit. So 3007 gives 參仟零柒, not two 零.
                            str1 = str1 + str2 + s1(b)
                        ElseIf v(2) = "0" And v(3) <> "0" And b <> "0" Then
                            ' The 零 marks the empty hundreds place. Nothing more is needed because
                            ' the tens and ones places are both filled, so 2034 gives 貳仟零參拾肆.
                            str1 = str1 + str2 + s1(v(3)) + str3 + s1(b)
                        ElseIf v(2) = "0" And v(3) <> "0" And b = "0" Then
                            ' A leading 零 covers the empty hundreds place, and the zero ones digit
                            ' after 拾 is dropped, so 6080 gives 陸仟零捌拾.
                            str1 = str1 + str2 + s1(v(3)) + str3
                        ElseIf v(2) <> "0" And v(3) = "0" And b = "0" Then
                            ' A trailing run of zeros after the hundreds digit writes nothing, so
                            ' 5600 gives 伍仟陸百.
                            str1 = str1 + s1(v(2)) + str4
                        ElseIf v(2) <> "0" And v(3) = "0" And b <> "0" Then
                            ' The empty tens place sits between two written digits and becomes 零,
                            ' so 5602 gives 伍仟陸百零貳.
                            str1 = str1 + s1(v(2)) + str4 + str2 + s1(b)
                        ElseIf v(2) <> "0" And v(3) <> "0" And b = "0" Then
                            ' Only the ones place is empty, and as a trailing zero it is dropped,
                            ' so 5620 gives 伍仟陸百貳拾.
                            str1 = str1 + s1(v(2)) + str4 + s1(v(3)) + str3
                        ElseIf v(2) <> "0" And b <> "0" And b <> "0" Then
                            ' Every place is filled, so the text is a plain run of digit and unit
                            ' pairs with no 零. 8765 gives 捌仟柒百陸拾伍.
                            str1 = str1 + s1(v(2)) + str4 + s1(v(3)) + str3 + s1(b)
                        End If
                    Else
                        ' Five digits give 萬 after the first digit, then the lower four-digit
                        ' group. A 零 follows 萬 when the thousands digit is zero but something
                        ' below it is not. For example, 10005 gives 壹萬零伍, 10500 gives 壹萬零伍百, 12030
                        ' gives 壹萬貳仟零參拾, and 10000 gives 壹萬.
                        If t = 5 Then
                            ' The single leading digit takes 萬 at once, because in a five-digit
                            ' amount it is the units digit of the 萬 group and is never zero. The
                            ' table below then supplies the lower group. 30000 takes the all-zero
                            ' case and stays 參萬.
                            str1 = s1(v(1)) + str6
                            ' This is the 16-case table for the lowest four-digit group. Every
                            ' length from five digits up ends with the same table applied to its
                            ' last four digits. A change to the zero rule has to be made in each
                            ' copy to keep the lengths consistent.
                            If v(2) = "0" And v(3) = "0" And v(4) = "0" And b = "0" Then

                            ElseIf v(2) = "0" And v(3) = "0" And v(4) = "0" And b <> "0" Then
                                ' The conditions use And, which evaluates every operand. That is
                                ' harmless here, because each operand is a plain string
                                ' comparison. The three empty places between 萬 and the ones digit
                                ' become a single 零, so 40009 gives 肆萬零玖.
                                str1 = str1 + str2 + s1(b)
                            ElseIf v(2) = "0" And v(3) = "0" And v(4) <> "0" And b = "0" Then
                                ' One 零 covers the empty thousands and hundreds places, and the
                                ' zero ones digit is dropped, so 50070 gives 伍萬零柒拾.
                                str1 = str1 + str2 + s1(v(4)) + str3
                            ElseIf v(2) = "0" And v(3) = "0" And v(4) <> "0" And b <> "0" Then
                                ' 50071 gives 伍萬零柒拾壹. The 零 covers both empty places in front of
                                ' the tens digit.
                                str1 = str1 + str2 + s1(v(4)) + str3 + s1(b)
                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) = "0" And b = "0" Then
                                ' A 零 leads because the thousands place of the lower group is
                                ' empty. The trailing zeros are then dropped, so 20300 gives
                                ' 貳萬零參百.
                                str1 = str1 + str2 + s1(v(3)) + str4
                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) = "0" And b <> "0" Then
                                ' Two separate zero runs each get their own 零. 20301 gives
                                ' 貳萬零參百零壹, with one 零 for the empty thousands place and one for
                                ' the empty tens place.
                                str1 = str1 + str2 + s1(v(3)) + str4 + str2 + s1(b)
                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) <> "0" And b = "0" Then
                                ' Only the thousands place is empty before the first written
                                ' digit, so 20340 gives 貳萬零參百肆拾.
                                str1 = str1 + str2 + s1(v(3)) + str4 + s1(v(4)) + str3
                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) <> "0" And b <> "0" Then
                                str1 = str1 + str2 + s1(v(3)) + str4 + s1(v(4)) + str3 + s1(b)
                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) = "0" And b = "0" Then
                                ' With the thousands digit filled, no 零 follows 萬, and the three
                                ' empty lower places are dropped. So 23000 gives 貳萬參仟.
                                str1 = str1 + s1(v(2)) + str5
                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) = "0" And b <> "0" Then
                                ' The empty hundreds and tens run collapses to one 零, so 23004
                                ' gives 貳萬參仟零肆.
                                str1 = str1 + s1(v(2)) + str5 + str2 + s1(b)
                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) <> "0" And b = "0" Then
                                ' The empty hundreds place becomes 零 and the zero ones digit is
                                ' dropped, so 23040 gives 貳萬參仟零肆拾.
                                str1 = str1 + s1(v(2)) + str5 + str2 + s1(v(4)) + str3
                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) <> "0" And b <> "0" Then
                                str1 = str1 + s1(v(2)) + str5 + str2 + s1(v(4)) + str3 + s1(b)
                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) = "0" And b = "0" Then
                                ' Both trailing places are empty and write nothing, so 23400 gives
                                ' 貳萬參仟肆百.
                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4
                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) = "0" And b <> "0" Then
                                ' Only the tens place between written digits is empty, so 23405
                                ' gives 貳萬參仟肆百零伍.
                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + str2 + s1(b)
                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) <> "0" And b = "0" Then
                                ' The single trailing zero is dropped, so 23450 gives 貳萬參仟肆百伍拾.
                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + s1(v(4)) + str3
                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) <> "0" And b <> "0" Then
                                ' 23456 gives 貳萬參仟肆百伍拾陸. This is the only case in the table that
                                ' writes every unit of the group.
                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + s1(v(4)) + str3 + s1(b)
                            End If
                        Else
                            ' Six digits make the first two digits the tens and units of the 萬
                            ' group. 拾 is kept even when the units digit is zero. For example,
                            ' 120000 gives 壹拾貳萬, 100000 gives 壹拾萬, and 100005 gives 壹拾萬零伍.
                            If t = 6 Then
                                ' The six-digit head tests only v(2), because v(1) is always
                                ' nonzero. 萬 is appended in both cases, because the 萬 group here
                                ' always holds at least that leading digit.
                                If v(2) = "0" Then
                                    ' A zero units digit of the 萬 group writes nothing between 拾
                                    ' and 萬. So 300000 gives 參拾萬 once the all-zero lower group
                                    ' adds nothing.
                                    str1 = s1(v(1)) + str3 + str6
                                Else
                                    ' Both digits of the 萬 group are spelled, so 450000 gives
                                    ' 肆拾伍萬.
                                    str1 = s1(v(1)) + str3 + s1(v(2)) + str6
                                End If

                                ' This is the lower group for six digits, using digits 3 to 5 and
                                ' b as thousands, hundreds, tens and ones.
                                If v(3) = "0" And v(4) = "0" And v(5) = "0" And b = "0" Then

                                ElseIf v(3) = "0" And v(4) = "0" And v(5) = "0" And b <> "0" Then
                                    ' The three empty places between 萬 and the ones digit become
                                    ' one 零, so 110007 gives 壹拾壹萬零柒.
                                    str1 = str1 + str2 + s1(b)
                                ElseIf v(3) = "0" And v(4) = "0" And v(5) <> "0" And b = "0" Then
                                    str1 = str1 + str2 + s1(v(5)) + str3
                                ElseIf v(3) = "0" And v(4) = "0" And v(5) <> "0" And b <> "0" Then
                                    str1 = str1 + str2 + s1(v(5)) + str3 + s1(b)
                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) = "0" And b = "0" Then
                                    str1 = str1 + str2 + s1(v(4)) + str4
                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) = "0" And b <> "0" Then
                                    ' Two zero runs give two 零. 150406 gives 壹拾伍萬零肆百零陸, with one
                                    ' for the empty thousands place and one for the empty tens
                                    ' place.
                                    str1 = str1 + str2 + s1(v(4)) + str4 + str2 + s1(b)
                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) <> "0" And b = "0" Then
                                    str1 = str1 + str2 + s1(v(4)) + str4 + s1(v(5)) + str3
                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) <> "0" And b <> "0" Then
                                    str1 = str1 + str2 + s1(v(4)) + str4 + s1(v(5)) + str3 + s1(b)
                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) = "0" And b = "0" Then
                                    ' No 零 follows 萬 because the thousands place is filled, and
                                    ' the rest of the group is dropped. So 118000 gives 壹拾壹萬捌仟.
                                    str1 = str1 + s1(v(3)) + str5
                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) = "0" And b <> "0" Then
                                    str1 = str1 + s1(v(3)) + str5 + str2 + s1(b)
                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) <> "0" And b = "0" Then
                                    str1 = str1 + s1(v(3)) + str5 + str2 + s1(v(5)) + str3
                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) <> "0" And b <> "0" Then
                                    str1 = str1 + s1(v(3)) + str5 + str2 + s1(v(5)) + str3 + s1(b)
                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) = "0" And b = "0" Then
                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4
                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) = "0" And b <> "0" Then
                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + str2 + s1(b)
                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) <> "0" And b = "0" Then
                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + s1(v(5)) + str3
                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) <> "0" And b <> "0" Then
                                    ' Every place is filled, so 123456 gives 壹拾貳萬參仟肆百伍拾陸.
                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + s1(v(5)) + str3 + s1(b)
                                End If
                            Else
                                ' Seven digits give hundreds, tens and units of 萬. 萬 is always
                                ' written because the leading digit is nonzero. For example,
                                ' 1000000 gives 壹百萬, 1050000 gives 壹百零伍萬, and 1200345 gives
                                ' 壹百貳拾萬零參百肆拾伍.
                                If t = 7 Then
                                    ' The seven-digit head starts with the hundreds of the 萬
                                    ' group. The four cases on v(2) and v(3) then finish that
                                    ' group, and each ends with 萬.
                                    str1 = s1(v(1)) + str4
                                    If v(2) = "0" And v(3) = "0" Then
                                        ' With the tens and units of the 萬 group both zero, 萬
                                        ' follows 百 directly. So 3000000 gives 參百萬 once the lower
                                        ' group adds nothing.
                                        str1 = str1 + str6
                                    ElseIf v(2) = "0" And v(3) <> "0" Then
                                        ' The empty tens place inside the 萬 group becomes 零, so
                                        ' 2070000 gives 貳百零柒萬.
                                        str1 = str1 + str2 + s1(v(3)) + str6
                                    ElseIf v(2) <> "0" And v(3) = "0" Then
                                        ' The zero units digit of the 萬 group is dropped before 萬,
                                        ' so 2300000 gives 貳百參拾萬.
                                        str1 = str1 + s1(v(2)) + str3 + str6
                                    ElseIf v(2) <> "0" And v(3) <> "0" Then
                                        ' Every place of the 萬 group is filled, so 2340000 gives
                                        ' 貳百參拾肆萬.
                                        str1 = str1 + s1(v(2)) + str3 + s1(v(3)) + str6
                                    End If
                                    ' This is the lower group for seven digits, using digits 4 to
                                    ' 6 and b.
                                    If v(4) = "0" And v(5) = "0" And v(6) = "0" And b = "0" Then

                                    ElseIf v(4) = "0" And v(5) = "0" And v(6) = "0" And b <> "0" Then
                                        ' The lower group's three leading places are empty, so one
                                        ' 零 comes before the ones digit. 1000009 gives 壹百萬零玖.
                                        str1 = str1 + str2 + s1(b)
                                    ElseIf v(4) = "0" And v(5) = "0" And v(6) <> "0" And b = "0" Then
                                        str1 = str1 + str2 + s1(v(6)) + str3
                                    ElseIf v(4) = "0" And v(5) = "0" And v(6) <> "0" And b <> "0" Then
                                        str1 = str1 + str2 + s1(v(6)) + str3 + s1(b)
                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) = "0" And b = "0" Then
                                        str1 = str1 + str2 + s1(v(5)) + str4
                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) = "0" And b <> "0" Then
                                        str1 = str1 + str2 + s1(v(5)) + str4 + str2 + s1(b)
                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) <> "0" And b = "0" Then
                                        str1 = str1 + str2 + s1(v(5)) + str4 + s1(v(6)) + str3
                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) <> "0" And b <> "0" Then
                                        str1 = str1 + str2 + s1(v(5)) + str4 + s1(v(6)) + str3 + s1(b)
                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) = "0" And b = "0" Then
                                        ' No 零 follows 萬, because the thousands place of the lower
                                        ' group is filled. So 1008000 gives 壹百萬捌仟.
                                        str1 = str1 + s1(v(4)) + str5
                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) = "0" And b <> "0" Then
                                        str1 = str1 + s1(v(4)) + str5 + str2 + s1(b)
                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) <> "0" And b = "0" Then
                                        str1 = str1 + s1(v(4)) + str5 + str2 + s1(v(6)) + str3
                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) <> "0" And b <> "0" Then
                                        str1 = str1 + s1(v(4)) + str5 + str2 + s1(v(6)) + str3 + s1(b)
                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) = "0" And b = "0" Then
                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4
                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) = "0" And b <> "0" Then
                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + str2 + s1(b)
                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) <> "0" And b = "0" Then
                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + s1(v(6)) + str3
                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) <> "0" And b <> "0" Then
                                        ' Both groups are full, so 9876543 gives 玖百捌拾柒萬陸仟伍百肆拾參.
                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + s1(v(6)) + str3 + s1(b)
                                    End If
                                Else
                                    ' Eight digits make a full four-digit 萬 group out of digits 1
                                    ' to 4. 萬 is always appended because digit 1 is nonzero. For
                                    ' example, 10000000 gives 壹仟萬, 10020000 gives 壹仟零貳萬, and
                                    ' 12300000 gives 壹仟貳百參拾萬.
                                    If t = 8 Then
                                        ' The eight-digit head spells the thousands of the 萬
                                        ' group. It then takes one of eight cases on v(2) to v(4),
                                        ' each ending with 萬, because v(1) alone keeps the group
                                        ' nonzero.
                                        str1 = s1(v(1)) + str5
                                        If v(2) = "0" And v(3) = "0" And v(4) = "0" Then
                                            ' The three lower places of the 萬 group are all zero,
                                            ' so 萬 follows 仟 directly. 50000000 gives 伍仟萬.
                                            str1 = str1 + str6
                                        ElseIf v(2) = "0" And v(3) = "0" And v(4) <> "0" Then
                                            ' One 零 covers the empty hundreds and tens places of
                                            ' the 萬 group, so 20030000 gives 貳仟零參萬.
                                            str1 = str1 + str2 + s1(v(4)) + str6
                                        ElseIf v(2) = "0" And v(3) <> "0" And v(4) <> "0" Then
                                            ' The empty hundreds place becomes 零, so 20340000
                                            ' gives 貳仟零參拾肆萬.
                                            str1 = str1 + str2 + s1(v(3)) + str3 + s1(v(4)) + str6
                                        ElseIf v(2) = "0" And v(3) <> "0" And v(4) = "0" Then
                                            ' A 零 covers the empty hundreds place, and the zero
                                            ' units digit before 萬 is dropped. So 20300000 gives
                                            ' 貳仟零參拾萬.
                                            str1 = str1 + str2 + s1(v(3)) + str3 + str6
                                        ElseIf v(2) <> "0" And v(3) = "0" And v(4) = "0" Then
                                            ' Both trailing places of the 萬 group are empty, so
                                            ' 23000000 gives 貳仟參百萬.
                                            str1 = str1 + s1(v(2)) + str4 + str6
                                        ElseIf v(2) <> "0" And v(3) = "0" And v(4) <> "0" Then
                                            ' The empty tens place between written digits becomes
                                            ' 零, so 23040000 gives 貳仟參百零肆萬.
                                            str1 = str1 + s1(v(2)) + str4 + str2 + s1(v(4)) + str6
                                        ElseIf v(2) <> "0" And v(3) <> "0" And v(4) = "0" Then
                                            ' The zero units digit of the 萬 group is dropped, so
                                            ' 23400000 gives 貳仟參百肆拾萬.
                                            str1 = str1 + s1(v(2)) + str4 + s1(v(3)) + str3 + str6
                                        ElseIf v(2) <> "0" And v(4) <> "0" And v(4) <> "0" Then
                                            ' Every place of the 萬 group is filled, so 23450000
                                            ' gives 貳仟參百肆拾伍萬.
                                            str1 = str1 + s1(v(2)) + str4 + s1(v(3)) + str3 + s1(v(4)) + str6
                                        End If

                                        ' This is the lower group for eight digits, using digits 5
                                        ' to 7 and b.
                                        If v(5) = "0" And v(6) = "0" And v(7) = "0" And b = "0" Then

                                        ElseIf v(5) = "0" And v(6) = "0" And v(7) = "0" And b <> "0" Then
                                            ' The lower group writes one 零 for its three empty
                                            ' places, so 30000007 gives 參仟萬零柒.
                                            str1 = str1 + str2 + s1(b)
                                        ElseIf v(5) = "0" And v(6) = "0" And v(7) <> "0" And b = "0" Then
                                            str1 = str1 + str2 + s1(v(7)) + str3
                                        ElseIf v(5) = "0" And v(6) = "0" And v(7) <> "0" And b <> "0" Then
                                            str1 = str1 + str2 + s1(v(7)) + str3 + s1(b)
                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) = "0" And b = "0" Then
                                            str1 = str1 + str2 + s1(v(6)) + str4
                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) = "0" And b <> "0" Then
                                            str1 = str1 + str2 + s1(v(6)) + str4 + str2 + s1(b)
                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) <> "0" And b = "0" Then
                                            str1 = str1 + str2 + s1(v(6)) + str4 + s1(v(7)) + str3
                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) <> "0" And b <> "0" Then
                                            str1 = str1 + str2 + s1(v(6)) + str4 + s1(v(7)) + str3 + s1(b)
                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) = "0" And b = "0" Then
                                            ' The lower group's thousands place is filled, so no 零
                                            ' follows 萬. 30005000 gives 參仟萬伍仟.
                                            str1 = str1 + s1(v(5)) + str5
                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) = "0" And b <> "0" Then
                                            str1 = str1 + s1(v(5)) + str5 + str2 + s1(b)
                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) <> "0" And b = "0" Then
                                            str1 = str1 + s1(v(5)) + str5 + str2 + s1(v(7)) + str3
                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) <> "0" And b <> "0" Then
                                            str1 = str1 + s1(v(5)) + str5 + str2 + s1(v(7)) + str3 + s1(b)
                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) = "0" And b = "0" Then
                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4
                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) = "0" And b <> "0" Then
                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + str2 + s1(b)
                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) <> "0" And b = "0" Then
                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + s1(v(7)) + str3
                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) <> "0" And b <> "0" Then
                                            ' Both groups are full, so 12345678 gives
                                            ' 壹仟貳百參拾肆萬伍仟陸百柒拾捌.
                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + s1(v(7)) + str3 + s1(b)
                                        End If
                                    Else
                                        ' Nine digits give 億 after the first digit, then a 萬 group
                                        ' from digits 2 to 5, then the ones group from digits 6 to
                                        ' 8 and b. For example, 100000000 gives 壹億, 100050000
                                        ' gives 壹億零伍萬, and 120000005 gives 壹億貳仟萬零伍.
                                        If t = 9 Then
                                            ' Nine digits is the first length where the 萬 group
                                            ' can be entirely zero. So 億 is written here
                                            ' unconditionally, but 萬 is left to the nonzero cases
                                            ' of the table below.
                                            str1 = s1(v(1)) + str9
                                            ' An all-zero 萬 group writes neither 萬 nor 零. The ones
                                            ' group then supplies the single 零 when it needs one,
                                            ' so 100000005 gives 壹億零伍 with no doubled 零.
                                            If v(2) = "0" And v(3) = "0" And v(4) = "0" And v(5) = "0" Then

                                            ElseIf v(2) = "0" And v(3) = "0" And v(4) = "0" And v(5) <> "0" Then
                                                ' A 零 leads here because the thousands place of the
                                                ' 萬 group is empty while a lower place in it is not.
                                                str1 = str1 + str2 + s1(v(5)) + str6
                                            ElseIf v(2) = "0" And v(3) = "0" And v(4) <> "0" And v(5) = "0" Then
                                                ' The empty thousands and hundreds places of the 萬
                                                ' group share one 零, and the zero units digit is
                                                ' dropped before 萬. So 100200000 gives 壹億零貳拾萬.
                                                str1 = str1 + str2 + s1(v(4)) + str3 + str6
                                            ElseIf v(2) = "0" And v(3) = "0" And v(4) <> "0" And v(5) <> "0" Then
                                                ' One 零 leads the 萬 group, so 100230000 gives
                                                ' 壹億零貳拾參萬.
                                                str1 = str1 + str2 + s1(v(4)) + str3 + s1(v(5)) + str6
                                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) = "0" And v(5) = "0" Then
                                                ' 103000000 gives 壹億零參百萬. The 零 is for the empty
                                                ' thousands place, and the empty tens and units
                                                ' write nothing before 萬.
                                                str1 = str1 + str2 + s1(v(3)) + str4 + str6
                                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) = "0" And v(5) <> "0" Then
                                                ' Two zero runs inside the 萬 group give two 零, so
                                                ' 103040000 gives 壹億零參百零肆萬.
                                                str1 = str1 + str2 + s1(v(3)) + str4 + str2 + s1(v(5)) + str6
                                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) <> "0" And v(5) = "0" Then
                                                str1 = str1 + str2 + s1(v(3)) + str4 + s1(v(4)) + str3 + str6
                                            ElseIf v(2) = "0" And v(3) <> "0" And v(4) <> "0" And v(5) <> "0" Then
                                                str1 = str1 + str2 + s1(v(3)) + str4 + s1(v(4)) + str3 + s1(v(5)) + str6
                                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) = "0" And v(5) = "0" Then
                                                ' No 零 follows 億, because the thousands place of the
                                                ' 萬 group is filled. 150000000 gives 壹億伍仟萬.
                                                str1 = str1 + s1(v(2)) + str5 + str6
                                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) = "0" And v(5) <> "0" Then
                                                str1 = str1 + s1(v(2)) + str5 + str2 + s1(v(5)) + str6
                                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) <> "0" And v(5) = "0" Then
                                                str1 = str1 + s1(v(2)) + str5 + str2 + s1(v(4)) + str3 + str6
                                            ElseIf v(2) <> "0" And v(3) = "0" And v(4) <> "0" And v(5) <> "0" Then
                                                str1 = str1 + s1(v(2)) + str5 + str2 + s1(v(4)) + str3 + s1(v(5)) + str6
                                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) = "0" And v(5) = "0" Then
                                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + str6
                                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) = "0" And v(5) <> "0" Then
                                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + str2 + s1(v(5)) + str6
                                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) <> "0" And v(5) = "0" Then
                                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + s1(v(4)) + str3 + str6
                                            ElseIf v(2) <> "0" And v(3) <> "0" And v(4) <> "0" And v(5) <> "0" Then
                                                ' For 123456789 this case leaves 壹億貳仟參百肆拾伍萬. The
                                                ' ones group then adds 陸仟柒百捌拾玖.
                                                str1 = str1 + s1(v(2)) + str5 + s1(v(3)) + str4 + s1(v(4)) + str3 + s1(v(5)) + str6
                                            End If
                                            ' This is the ones group for nine digits, using digits
                                            ' 6 to 8 and b, under the same 16-case table.
                                            If v(6) = "0" And v(7) = "0" And v(8) = "0" And b = "0" Then

                                            ElseIf v(6) = "0" And v(7) = "0" And v(8) = "0" And b <> "0" Then
                                                ' The 萬 table adds nothing, and this case writes the
                                                ' only 零, so 300000001 gives 參億零壹.
                                                str1 = str1 + str2 + s1(b)
                                            ElseIf v(6) = "0" And v(7) = "0" And v(8) <> "0" And b = "0" Then
                                                str1 = str1 + str2 + s1(v(8)) + str3
                                            ElseIf v(6) = "0" And v(7) = "0" And v(8) <> "0" And b <> "0" Then
                                                str1 = str1 + str2 + s1(v(8)) + str3 + s1(b)
                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) = "0" And b = "0" Then
                                                str1 = str1 + str2 + s1(v(7)) + str4
                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) = "0" And b <> "0" Then
                                                str1 = str1 + str2 + s1(v(7)) + str4 + str2 + s1(b)
                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) <> "0" And b = "0" Then
                                                str1 = str1 + str2 + s1(v(7)) + str4 + s1(v(8)) + str3
                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) <> "0" And b <> "0" Then
                                                str1 = str1 + str2 + s1(v(7)) + str4 + s1(v(8)) + str3 + s1(b)
                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) = "0" And b = "0" Then
                                                ' The ones table checks only its own four digits, so
                                                ' it writes a 零 only when its own thousands digit is
                                                ' zero. 300006000 therefore gives 參億陸仟, with nothing
                                                ' written for the empty 萬 group.
                                                str1 = str1 + s1(v(6)) + str5
                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) = "0" And b <> "0" Then
                                                str1 = str1 + s1(v(6)) + str5 + str2 + s1(b)
                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) <> "0" And b = "0" Then
                                                str1 = str1 + s1(v(6)) + str5 + str2 + s1(v(8)) + str3
                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) <> "0" And b <> "0" Then
                                                str1 = str1 + s1(v(6)) + str5 + str2 + s1(v(8)) + str3 + s1(b)
                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) = "0" And b = "0" Then
                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4
                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) = "0" And b <> "0" Then
                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + str2 + s1(b)
                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) <> "0" And b = "0" Then
                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + s1(v(8)) + str3
                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) <> "0" And b <> "0" Then
                                                ' Every group is full, so 987654321 gives
                                                ' 玖億捌仟柒百陸拾伍萬肆仟參百貳拾壹.
                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + s1(v(8)) + str3 + s1(b)
                                            End If
                                        Else
                                            ' Ten digits make the first two digits the tens and
                                            ' units of 億, following the six-digit pattern one
                                            ' group higher. For example, 1000000000 gives 壹拾億 and
                                            ' 1200000000 gives 壹拾貳億.
                                            If t = 10 Then
                                                If v(2) = "0" Then
                                                    ' The units digit of the 億 group is zero, so 億
                                                    ' follows 拾 directly. 3000000000 gives 參拾億.
                                                    str1 = s1(v(1)) + str3 + str9
                                                Else
                                                    ' Both digits of the 億 group are spelled, so
                                                    ' 4500000000 gives 肆拾伍億.
                                                    str1 = s1(v(1)) + str3 + s1(v(2)) + str9
                                                End If
                                                ' This is the 萬 group for ten digits, using digits 3
                                                ' to 6. When all four are zero it appends nothing,
                                                ' and 萬 is dropped as well.
                                                If v(3) = "0" And v(4) = "0" And v(5) = "0" And v(6) = "0" Then

                                                ElseIf v(3) = "0" And v(4) = "0" And v(5) = "0" And v(6) <> "0" Then
                                                    ' The 萬 group has only its units digit, so one 零
                                                    ' leads it. 1000050000 gives 壹拾億零伍萬.
                                                    str1 = str1 + str2 + s1(v(6)) + str6
                                                ElseIf v(3) = "0" And v(4) = "0" And v(5) <> "0" And v(6) = "0" Then
                                                    str1 = str1 + str2 + s1(v(5)) + str3 + str6
                                                ElseIf v(3) = "0" And v(4) = "0" And v(5) <> "0" And v(6) <> "0" Then
                                                    str1 = str1 + str2 + s1(v(5)) + str3 + s1(v(6)) + str6
                                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) = "0" And v(6) = "0" Then
                                                    str1 = str1 + str2 + s1(v(4)) + str4 + str6
                                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) = "0" And v(6) <> "0" Then
                                                    str1 = str1 + str2 + s1(v(4)) + str4 + str2 + s1(v(6)) + str6
                                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) <> "0" And v(6) = "0" Then
                                                    str1 = str1 + str2 + s1(v(4)) + str4 + s1(v(5)) + str3 + str6
                                                ElseIf v(3) = "0" And v(4) <> "0" And v(5) <> "0" And v(6) <> "0" Then
                                                    str1 = str1 + str2 + s1(v(4)) + str4 + s1(v(5)) + str3 + s1(v(6)) + str6
                                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) = "0" And v(6) = "0" Then
                                                    ' The thousands place of the 萬 group is filled, so
                                                    ' no 零 follows 億. 1020000000 gives 壹拾億貳仟萬.
                                                    str1 = str1 + s1(v(3)) + str5 + str6
                                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) = "0" And v(6) <> "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + str2 + s1(v(6)) + str6
                                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) <> "0" And v(6) = "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + str2 + s1(v(5)) + str3 + str6
                                                ElseIf v(3) <> "0" And v(4) = "0" And v(5) <> "0" And v(6) <> "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + str2 + s1(v(5)) + str3 + s1(v(6)) + str6
                                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) = "0" And v(6) = "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + str6
                                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) = "0" And v(6) <> "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + str2 + s1(v(6)) + str6
                                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) <> "0" And v(6) = "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + s1(v(5)) + str3 + str6
                                                ElseIf v(3) <> "0" And v(4) <> "0" And v(5) <> "0" And v(6) <> "0" Then
                                                    str1 = str1 + s1(v(3)) + str5 + s1(v(4)) + str4 + s1(v(5)) + str3 + s1(v(6)) + str6
                                                End If
                                                ' This is the ones group for ten digits, using
                                                ' digits 7 to 9 and b.
                                                If v(7) = "0" And v(8) = "0" And v(9) = "0" And b = "0" Then

                                                ElseIf v(7) = "0" And v(8) = "0" And v(9) = "0" And b <> "0" Then
                                                    ' The 萬 group adds nothing, and this case supplies
                                                    ' the single 零, so 1000000005 gives 壹拾億零伍.
                                                    str1 = str1 + str2 + s1(b)
                                                ElseIf v(7) = "0" And v(8) = "0" And v(9) <> "0" And b = "0" Then
                                                    str1 = str1 + str2 + s1(v(9)) + str3
                                                ElseIf v(7) = "0" And v(8) = "0" And v(9) <> "0" And b <> "0" Then
                                                    str1 = str1 + str2 + s1(v(9)) + str3 + s1(b)
                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) = "0" And b = "0" Then
                                                    str1 = str1 + str2 + s1(v(8)) + str4
                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) = "0" And b <> "0" Then
                                                    str1 = str1 + str2 + s1(v(8)) + str4 + str2 + s1(b)
                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) <> "0" And b = "0" Then
                                                    str1 = str1 + str2 + s1(v(8)) + str4 + s1(v(9)) + str3
                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) <> "0" And b <> "0" Then
                                                    str1 = str1 + str2 + s1(v(8)) + str4 + s1(v(9)) + str3 + s1(b)
                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) = "0" And b = "0" Then
                                                    str1 = str1 + s1(v(7)) + str5
                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) = "0" And b <> "0" Then
                                                    str1 = str1 + s1(v(7)) + str5 + str2 + s1(b)
                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) <> "0" And b = "0" Then
                                                    str1 = str1 + s1(v(7)) + str5 + str2 + s1(v(9)) + str3
                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) <> "0" And b <> "0" Then
                                                    str1 = str1 + s1(v(7)) + str5 + str2 + s1(v(9)) + str3 + s1(b)
                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) = "0" And b = "0" Then
                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4
                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) = "0" And b <> "0" Then
                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + str2 + s1(b)
                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) <> "0" And b = "0" Then
                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + s1(v(9)) + str3
                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) <> "0" And b <> "0" Then
                                                    ' All three groups are full, so 1234567891 gives
                                                    ' 壹拾貳億參仟肆百伍拾陸萬柒仟捌百玖拾壹.
                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + s1(v(9)) + str3 + s1(b)
                                                End If
                                            Else
                                                ' Eleven digits give hundreds, tens and units of 億,
                                                ' like the seven-digit head one group higher. For
                                                ' example, 10000000000 gives 壹百億 and 10100000000
                                                ' gives 壹百零壹億.
                                                If t = 11 Then
                                                    ' The eleven-digit head spells the hundreds of the 億
                                                    ' group, and the four cases on v(2) and v(3) finish
                                                    ' it. Each case ends with 億, because v(1) keeps that
                                                    ' group nonzero.
                                                    str1 = s1(v(1)) + str4
                                                    If v(2) = "0" And v(3) = "0" Then
                                                        ' The tens and units of the 億 group are both zero,
                                                        ' so 30000000000 gives 參百億.
                                                        str1 = str1 + str9
                                                    ElseIf v(2) = "0" And v(3) <> "0" Then
                                                        ' The empty tens place inside the 億 group becomes 零,
                                                        ' so 30500000000 gives 參百零伍億.
                                                        str1 = str1 + str2 + s1(v(3)) + str9
                                                    ElseIf v(2) <> "0" And v(3) = "0" Then
                                                        ' The zero units digit is dropped before 億, so
                                                        ' 35000000000 gives 參百伍拾億.
                                                        str1 = str1 + s1(v(2)) + str3 + str9
                                                    ElseIf v(2) <> "0" And v(3) <> "0" Then
                                                        ' Every place of the 億 group is filled, so
                                                        ' 35600000000 gives 參百伍拾陸億.
                                                        str1 = str1 + s1(v(2)) + str3 + s1(v(3)) + str9
                                                    End If
                                                    ' This is the 萬 group for eleven digits, using
                                                    ' digits 4 to 7. An all-zero group appends nothing.
                                                    If v(4) = "0" And v(5) = "0" And v(6) = "0" And v(7) = "0" Then

                                                    ElseIf v(4) = "0" And v(5) = "0" And v(6) = "0" And v(7) <> "0" Then
                                                        ' The 萬 group has only its units digit, so
                                                        ' 10000010000 gives 壹百億零壹萬.
                                                        str1 = str1 + str2 + s1(v(7)) + str6
                                                    ElseIf v(4) = "0" And v(5) = "0" And v(6) <> "0" And v(7) = "0" Then
                                                        str1 = str1 + str2 + s1(v(6)) + str3 + str6
                                                    ElseIf v(4) = "0" And v(5) = "0" And v(6) <> "0" And v(7) <> "0" Then
                                                        str1 = str1 + str2 + s1(v(6)) + str3 + s1(v(7)) + str6
                                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) = "0" And v(7) = "0" Then
                                                        str1 = str1 + str2 + s1(v(5)) + str4 + str6
                                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) = "0" And v(7) <> "0" Then
                                                        str1 = str1 + str2 + s1(v(5)) + str4 + str2 + s1(v(7)) + str6
                                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) <> "0" And v(7) = "0" Then
                                                        str1 = str1 + str2 + s1(v(5)) + str4 + s1(v(6)) + str3 + str6
                                                    ElseIf v(4) = "0" And v(5) <> "0" And v(6) <> "0" And v(7) <> "0" Then
                                                        str1 = str1 + str2 + s1(v(5)) + str4 + s1(v(6)) + str3 + s1(v(7)) + str6
                                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) = "0" And v(7) = "0" Then
                                                        ' The 萬 group has only its thousands digit, so no 零
                                                        ' is written. 10010000000 gives 壹百億壹仟萬.
                                                        str1 = str1 + s1(v(4)) + str5 + str6
                                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) = "0" And v(7) <> "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + str2 + s1(v(7)) + str6
                                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) <> "0" And v(7) = "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + str2 + s1(v(6)) + str3 + str6
                                                    ElseIf v(4) <> "0" And v(5) = "0" And v(6) <> "0" And v(7) <> "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + str2 + s1(v(6)) + str3 + s1(v(7)) + str6
                                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) = "0" And v(7) = "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + str6
                                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) = "0" And v(7) <> "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + str2 + s1(v(7)) + str6
                                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) <> "0" And v(7) = "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + s1(v(6)) + str3 + str6
                                                    ElseIf v(4) <> "0" And v(5) <> "0" And v(6) <> "0" And v(7) <> "0" Then
                                                        str1 = str1 + s1(v(4)) + str5 + s1(v(5)) + str4 + s1(v(6)) + str3 + s1(v(7)) + str6
                                                    End If
                                                    ' This is the ones group for eleven digits, using
                                                    ' digits 8 to 10 and b.
                                                    If v(8) = "0" And v(9) = "0" And v(10) = "0" And b = "0" Then

                                                    ElseIf v(8) = "0" And v(9) = "0" And v(10) = "0" And b <> "0" Then
                                                        ' Both lower groups are nearly empty, and only one 零
                                                        ' comes before the ones digit. So 10000000001 gives
                                                        ' 壹百億零壹.
                                                        str1 = str1 + str2 + s1(b)
                                                    ElseIf v(8) = "0" And v(9) = "0" And v(10) <> "0" And b = "0" Then
                                                        str1 = str1 + str2 + s1(v(10)) + str3
                                                    ElseIf v(8) = "0" And v(9) = "0" And v(10) <> "0" And b <> "0" Then
                                                        str1 = str1 + str2 + s1(v(10)) + str3 + s1(b)
                                                    ElseIf v(8) = "0" And v(9) <> "0" And v(10) = "0" And b = "0" Then
                                                        str1 = str1 + str2 + s1(v(9)) + str4
                                                    ElseIf v(8) = "0" And v(9) <> "0" And v(10) = "0" And b <> "0" Then
                                                        str1 = str1 + str2 + s1(v(9)) + str4 + str2 + s1(b)
                                                    ElseIf v(8) = "0" And v(9) <> "0" And v(10) <> "0" And b = "0" Then
                                                        str1 = str1 + str2 + s1(v(9)) + str4 + s1(v(10)) + str3
                                                    ElseIf v(8) = "0" And v(9) <> "0" And v(10) <> "0" And b <> "0" Then
                                                        str1 = str1 + str2 + s1(v(9)) + str4 + s1(v(10)) + str3 + s1(b)
                                                    ElseIf v(8) <> "0" And v(9) = "0" And v(10) = "0" And b = "0" Then
                                                        str1 = str1 + s1(v(8)) + str5
                                                    ElseIf v(8) <> "0" And v(9) = "0" And v(10) = "0" And b <> "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + str2 + s1(b)
                                                    ElseIf v(8) <> "0" And v(9) = "0" And v(10) <> "0" And b = "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + str2 + s1(v(10)) + str3
                                                    ElseIf v(8) <> "0" And v(9) = "0" And v(10) <> "0" And b <> "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + str2 + s1(v(10)) + str3 + s1(b)
                                                    ElseIf v(8) <> "0" And v(9) <> "0" And v(10) = "0" And b = "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + s1(v(9)) + str4
                                                    ElseIf v(8) <> "0" And v(9) <> "0" And v(10) = "0" And b <> "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + s1(v(9)) + str4 + str2 + s1(b)
                                                    ElseIf v(8) <> "0" And v(9) <> "0" And v(10) <> "0" And b = "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + s1(v(9)) + str4 + s1(v(10)) + str3
                                                    ElseIf v(8) <> "0" And v(9) <> "0" And v(10) <> "0" And b <> "0" Then
                                                        str1 = str1 + s1(v(8)) + str5 + s1(v(9)) + str4 + s1(v(10)) + str3 + s1(b)
                                                    End If
                                                Else
                                                    ' Twelve digits make a full four-digit 億 group from
                                                    ' digits 1 to 4, like the eight-digit head one group
                                                    ' higher. For example, 100000000000 gives 壹仟億.
                                                    If t = 12 Then
                                                        ' Here the 億 group fills all four places, so its
                                                        ' eight cases follow the eight-digit head with 億 in
                                                        ' place of 萬. Each case appends 億, because v(1) is
                                                        ' nonzero.
                                                        str1 = s1(v(1)) + str5
                                                        If v(2) = "0" And v(3) = "0" And v(4) = "0" Then
                                                            ' The three lower places of the 億 group are all
                                                            ' zero, so 200000000000 gives 貳仟億.
                                                            str1 = str1 + str9
                                                        ElseIf v(2) = "0" And v(3) = "0" And v(4) <> "0" Then
                                                            ' One 零 covers the empty hundreds and tens places of
                                                            ' the 億 group, so 200300000000 gives 貳仟零參億.
                                                            str1 = str1 + str2 + s1(v(4)) + str9
                                                        ElseIf v(2) = "0" And v(3) <> "0" And v(4) <> "0" Then
                                                            str1 = str1 + str2 + s1(v(3)) + str3 + s1(v(4)) + str9
                                                        ElseIf v(2) = "0" And v(3) <> "0" And v(4) = "0" Then
                                                            str1 = str1 + str2 + s1(v(3)) + str3 + str9
                                                        ElseIf v(2) <> "0" And v(3) = "0" And v(4) = "0" Then
                                                            str1 = str1 + s1(v(2)) + str4 + str9
                                                        ElseIf v(2) <> "0" And v(3) = "0" And v(4) <> "0" Then
                                                            str1 = str1 + s1(v(2)) + str4 + str2 + s1(v(4)) + str9
                                                        ElseIf v(2) <> "0" And v(3) <> "0" And v(4) = "0" Then
                                                            str1 = str1 + s1(v(2)) + str4 + s1(v(3)) + str3 + str9
                                                        ElseIf v(2) <> "0" And v(4) <> "0" And v(4) <> "0" Then
                                                            ' Every place of the 億 group is filled, so
                                                            ' 234500000000 gives 貳仟參百肆拾伍億.
                                                            str1 = str1 + s1(v(2)) + str4 + s1(v(3)) + str3 + s1(v(4)) + str9
                                                        End If
                                                        ' This is the 萬 group for twelve digits, using
                                                        ' digits 5 to 8. An all-zero group appends nothing.
                                                        If v(5) = "0" And v(6) = "0" And v(7) = "0" And v(8) = "0" Then

                                                        ElseIf v(5) = "0" And v(6) = "0" And v(7) = "0" And v(8) <> "0" Then
                                                            ' The 萬 group has only its units digit, so
                                                            ' 100000010000 gives 壹仟億零壹萬.
                                                            str1 = str1 + str2 + s1(v(8)) + str6
                                                        ElseIf v(5) = "0" And v(6) = "0" And v(7) <> "0" And v(8) = "0" Then
                                                            str1 = str1 + str2 + s1(v(7)) + str3 + str6
                                                        ElseIf v(5) = "0" And v(6) = "0" And v(7) <> "0" And v(8) <> "0" Then
                                                            str1 = str1 + str2 + s1(v(7)) + str3 + s1(v(8)) + str6
                                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) = "0" And v(8) = "0" Then
                                                            str1 = str1 + str2 + s1(v(6)) + str4 + str6
                                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) = "0" And v(8) <> "0" Then
                                                            str1 = str1 + str2 + s1(v(6)) + str4 + str2 + s1(v(8)) + str6
                                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) <> "0" And v(8) = "0" Then
                                                            str1 = str1 + str2 + s1(v(6)) + str4 + s1(v(7)) + str3 + str6
                                                        ElseIf v(5) = "0" And v(6) <> "0" And v(7) <> "0" And v(8) <> "0" Then
                                                            str1 = str1 + str2 + s1(v(6)) + str4 + s1(v(7)) + str3 + s1(v(8)) + str6
                                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) = "0" And v(8) = "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + str6
                                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) = "0" And v(8) <> "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + str2 + s1(v(8)) + str6
                                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) <> "0" And v(8) = "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + str2 + s1(v(7)) + str3 + str6
                                                        ElseIf v(5) <> "0" And v(6) = "0" And v(7) <> "0" And v(8) <> "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + str2 + s1(v(7)) + str3 + s1(v(8)) + str6
                                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) = "0" And v(8) = "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + str6
                                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) = "0" And v(8) <> "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + str2 + s1(v(8)) + str6
                                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) <> "0" And v(8) = "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + s1(v(7)) + str3 + str6
                                                        ElseIf v(5) <> "0" And v(6) <> "0" And v(7) <> "0" And v(8) <> "0" Then
                                                            str1 = str1 + s1(v(5)) + str5 + s1(v(6)) + str4 + s1(v(7)) + str3 + s1(v(8)) + str6
                                                        End If
                                                        ' This is the ones group for twelve digits, using
                                                        ' digits 9 to 11 and b.
                                                        If v(9) = "0" And v(10) = "0" And v(11) = "0" And b = "0" Then

                                                        ElseIf v(9) = "0" And v(10) = "0" And v(11) = "0" And b <> "0" Then
                                                            ' The 萬 table adds nothing, and this case writes the
                                                            ' only 零, so 100000000007 gives 壹仟億零柒.
                                                            str1 = str1 + str2 + s1(b)
                                                        ElseIf v(9) = "0" And v(10) = "0" And v(11) <> "0" And b = "0" Then
                                                            str1 = str1 + str2 + s1(v(11)) + str3
                                                        ElseIf v(9) = "0" And v(10) = "0" And v(11) <> "0" And b <> "0" Then
                                                            str1 = str1 + str2 + s1(v(11)) + str3 + s1(b)
                                                        ElseIf v(9) = "0" And v(10) <> "0" And v(11) = "0" And b = "0" Then
                                                            str1 = str1 + str2 + s1(v(10)) + str4
                                                        ElseIf v(9) = "0" And v(10) <> "0" And v(11) = "0" And b <> "0" Then
                                                            str1 = str1 + str2 + s1(v(10)) + str4 + str2 + s1(b)
                                                        ElseIf v(9) = "0" And v(10) <> "0" And v(11) <> "0" And b = "0" Then
                                                            str1 = str1 + str2 + s1(v(10)) + str4 + s1(v(11)) + str3
                                                        ElseIf v(9) = "0" And v(10) <> "0" And v(11) <> "0" And b <> "0" Then
                                                            str1 = str1 + str2 + s1(v(10)) + str4 + s1(v(11)) + str3 + s1(b)
                                                        ElseIf v(9) <> "0" And v(10) = "0" And v(11) = "0" And b = "0" Then
                                                            str1 = str1 + s1(v(9)) + str5
                                                        ElseIf v(9) <> "0" And v(10) = "0" And v(11) = "0" And b <> "0" Then
                                                            str1 = str1 + s1(v(9)) + str5 + str2 + s1(b)
                                                        ElseIf v(9) <> "0" And v(10) = "0" And v(11) <> "0" And b = "0" Then
                                                            str1 = str1 + s1(v(9)) + str5 + str2 + s1(v(11)) + str3
                                                        ElseIf v(9) <> "0" And v(10) = "0" And v(11) <> "0" And b <> "0" Then
                                                            str1 = str1 + s1(v(9)) + str5 + str2 + s1(v(11)) + str3 + s1(b)
                                                        ElseIf v(9) <> "0" And v(10) <> "0" And v(11) = "0" And b = "0" Then
                                                            str1 = str1 + s1(v(9)) + str5 + s1(v(10)) + str4
                                                        ElseIf v(9) <> "0" And v(10) <> "0" And v(11) = "0" And b <> "0" Then
                                                            str1 = str1 + s1(v(9)) + str5 + s1(v(10)) + str4 + str2 + s1(b)
                                                        ElseIf v(9) <> "0" And v(10) <> "0" And v(11) <> "0" And b = "0" Then
                                                            str1 = str1 + s1(v(9)) + str5 + s1(v(10)) + str4 + s1(v(11)) + str3
                                                        ElseIf v(9) <> "0" And v(10) <> "0" And v(11) <> "0" And b <> "0" Then
                                                            ' Every group is full, so 999999999999 gives
                                                            ' 玖仟玖百玖拾玖億玖仟玖百玖拾玖萬玖仟玖百玖拾玖.
                                                            str1 = str1 + s1(v(9)) + str5 + s1(v(10)) + str4 + s1(v(11)) + str3 + s1(b)
                                                        End If
                                                    Else
                                                        ' Thirteen digits put 兆 after digit 1. Digits 2 to 5
                                                        ' form the 億 group, 6 to 9 the 萬 group, and 10 to 12
                                                        ' plus b the ones group. For example, 1234567890123
                                                        ' gives 壹兆貳仟參百肆拾伍億陸仟柒百捌拾玖萬零壹百貳拾參.
                                                        If t = 13 Then
                                                            ' 兆 follows the single leading digit at once. The 億
                                                            ' group is then built in two steps: first its
                                                            ' thousands digit, then its lower three digits,
                                                            ' which also decide whether 億 is written.
                                                            str1 = s1(v(1)) + str7
                                                            If v(2) <> "0" Then
                                                                ' A nonzero thousands digit of the 億 group is
                                                                ' spelled with 仟 here. The cases that follow add the
                                                                ' rest of that group and its 億.
                                                                str1 = str1 + s1(v(2)) + str5
                                                            ElseIf v(3) <> "0" Then
                                                                ' The 零 is written here only when the thousands
                                                                ' digit is zero and the hundreds digit is not. The
                                                                ' hundreds cases below add no 零 of their own, while
                                                                ' the tens and units cases write their own leading
                                                                ' 零. For example, 1030000000000 gives 壹兆零參百億.
                                                                str1 = str1 + str2
                                                            End If
                                                            ' This handles the hundreds, tens and units of the 億
                                                            ' group. 億 is appended in every case here, except
                                                            ' when the whole 億 group is zero.
                                                            If v(3) = "0" And v(4) = "0" And v(5) = "0" Then
                                                                ' 億 is still needed when only the thousands digit of
                                                                ' the group is filled, so 1200000000000 gives 壹兆貳仟億.
                                                                ' When that digit is zero as well, nothing is
                                                                ' written, and 1000000000000 gives 壹兆.
                                                                If v(2) <> "0" Then str1 = str1 + str9
                                                            ElseIf v(3) = "0" And v(4) = "0" And v(5) <> "0" Then
                                                                ' 1000500000000 gives 壹兆零伍億. No 零 was written
                                                                ' earlier, because the hundreds digit is zero, so
                                                                ' this case supplies it.
                                                                str1 = str1 + str2 + s1(v(5)) + str9
                                                            ElseIf v(3) = "0" And v(4) <> "0" And v(5) <> "0" Then
                                                                ' The leading 零 comes from this case, so
                                                                ' 1004500000000 gives 壹兆零肆拾伍億.
                                                                str1 = str1 + str2 + s1(v(4)) + str3 + s1(v(5)) + str9
                                                            ElseIf v(3) = "0" And v(4) <> "0" And v(5) = "0" Then
                                                                str1 = str1 + str2 + s1(v(4)) + str3 + str9
                                                            ElseIf v(3) <> "0" And v(4) = "0" And v(5) = "0" Then
                                                                str1 = str1 + s1(v(3)) + str4 + str9
                                                            ElseIf v(3) <> "0" And v(4) = "0" And v(5) <> "0" Then
                                                                ' The thousands digit was spelled earlier, and this
                                                                ' case adds the hundreds, a 零 for the empty tens
                                                                ' place, and the units. So 1230500000000 gives
                                                                ' 壹兆貳仟參百零伍億.
                                                                str1 = str1 + s1(v(3)) + str4 + str2 + s1(v(5)) + str9
                                                            ElseIf v(3) <> "0" And v(4) <> "0" And v(5) = "0" Then
                                                                str1 = str1 + s1(v(3)) + str4 + s1(v(4)) + str3 + str9
                                                            ElseIf v(3) <> "0" And v(5) <> "0" And v(5) <> "0" Then
                                                                str1 = str1 + s1(v(3)) + str4 + s1(v(4)) + str3 + s1(v(5)) + str9
                                                            End If
                                                            ' This is the 萬 group for thirteen digits, using
                                                            ' digits 6 to 9. An all-zero group appends nothing.
                                                            If v(6) = "0" And v(7) = "0" And v(8) = "0" And v(9) = "0" Then

                                                            ElseIf v(6) = "0" And v(7) = "0" And v(8) = "0" And v(9) <> "0" Then
                                                                ' Both the 億 group and most of the 萬 group are
                                                                ' empty, and one 零 is written. So 1000000010000
                                                                ' gives 壹兆零壹萬.
                                                                str1 = str1 + str2 + s1(v(9)) + str6
                                                            ElseIf v(6) = "0" And v(7) = "0" And v(8) <> "0" And v(9) = "0" Then
                                                                str1 = str1 + str2 + s1(v(8)) + str3 + str6
                                                            ElseIf v(6) = "0" And v(7) = "0" And v(8) <> "0" And v(9) <> "0" Then
                                                                str1 = str1 + str2 + s1(v(8)) + str3 + s1(v(9)) + str6
                                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) = "0" And v(9) = "0" Then
                                                                str1 = str1 + str2 + s1(v(7)) + str4 + str6
                                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) = "0" And v(9) <> "0" Then
                                                                str1 = str1 + str2 + s1(v(7)) + str4 + str2 + s1(v(9)) + str6
                                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) <> "0" And v(9) = "0" Then
                                                                str1 = str1 + str2 + s1(v(7)) + str4 + s1(v(8)) + str3 + str6
                                                            ElseIf v(6) = "0" And v(7) <> "0" And v(8) <> "0" And v(9) <> "0" Then
                                                                str1 = str1 + str2 + s1(v(7)) + str4 + s1(v(8)) + str3 + s1(v(9)) + str6
                                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) = "0" And v(9) = "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + str6
                                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) = "0" And v(9) <> "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + str2 + s1(v(9)) + str6
                                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) <> "0" And v(9) = "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + str2 + s1(v(8)) + str3 + str6
                                                            ElseIf v(6) <> "0" And v(7) = "0" And v(8) <> "0" And v(9) <> "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + str2 + s1(v(8)) + str3 + s1(v(9)) + str6
                                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) = "0" And v(9) = "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + str6
                                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) = "0" And v(9) <> "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + str2 + s1(v(9)) + str6
                                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) <> "0" And v(9) = "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + s1(v(8)) + str3 + str6
                                                            ElseIf v(6) <> "0" And v(7) <> "0" And v(8) <> "0" And v(9) <> "0" Then
                                                                str1 = str1 + s1(v(6)) + str5 + s1(v(7)) + str4 + s1(v(8)) + str3 + s1(v(9)) + str6
                                                            End If
                                                            ' This is the ones group for thirteen digits, using
                                                            ' digits 10 to 12 and b.
                                                            If v(10) = "0" And v(11) = "0" And v(12) = "0" And b = "0" Then

                                                            ElseIf v(10) = "0" And v(11) = "0" And v(12) = "0" And b <> "0" Then
                                                                ' The 億 and 萬 groups add nothing, so 1000000000001
                                                                ' gives 壹兆零壹.
                                                                str1 = str1 + str2 + s1(b)
                                                            ElseIf v(10) = "0" And v(11) = "0" And v(12) <> "0" And b = "0" Then
                                                                str1 = str1 + str2 + s1(v(12)) + str3
                                                            ElseIf v(10) = "0" And v(11) = "0" And v(12) <> "0" And b <> "0" Then
                                                                str1 = str1 + str2 + s1(v(12)) + str3 + s1(b)
                                                            ElseIf v(10) = "0" And v(11) <> "0" And v(12) = "0" And b = "0" Then
                                                                str1 = str1 + str2 + s1(v(11)) + str4
                                                            ElseIf v(10) = "0" And v(11) <> "0" And v(12) = "0" And b <> "0" Then
                                                                str1 = str1 + str2 + s1(v(11)) + str4 + str2 + s1(b)
                                                            ElseIf v(10) = "0" And v(11) <> "0" And v(12) <> "0" And b = "0" Then
                                                                str1 = str1 + str2 + s1(v(11)) + str4 + s1(v(12)) + str3
                                                            ElseIf v(10) = "0" And v(11) <> "0" And v(12) <> "0" And b <> "0" Then
                                                                str1 = str1 + str2 + s1(v(11)) + str4 + s1(v(12)) + str3 + s1(b)
                                                            ElseIf v(10) <> "0" And v(11) = "0" And v(12) = "0" And b = "0" Then
                                                                str1 = str1 + s1(v(10)) + str5
                                                            ElseIf v(10) <> "0" And v(11) = "0" And v(12) = "0" And b <> "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + str2 + s1(b)
                                                            ElseIf v(10) <> "0" And v(11) = "0" And v(12) <> "0" And b = "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + str2 + s1(v(12)) + str3
                                                            ElseIf v(10) <> "0" And v(11) = "0" And v(12) <> "0" And b <> "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + str2 + s1(v(12)) + str3 + s1(b)
                                                            ElseIf v(10) <> "0" And v(11) <> "0" And v(12) = "0" And b = "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + s1(v(11)) + str4
                                                            ElseIf v(10) <> "0" And v(11) <> "0" And v(12) = "0" And b <> "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + s1(v(11)) + str4 + str2 + s1(b)
                                                            ElseIf v(10) <> "0" And v(11) <> "0" And v(12) <> "0" And b = "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + s1(v(11)) + str4 + s1(v(12)) + str3
                                                            ElseIf v(10) <> "0" And v(11) <> "0" And v(12) <> "0" And b <> "0" Then
                                                                str1 = str1 + s1(v(10)) + str5 + s1(v(11)) + str4 + s1(v(12)) + str3 + s1(b)
                                                            End If
                                                        Else
                                                            ' Fourteen digits make the first two digits the tens
                                                            ' and units of 兆. Digits 3 to 6 form the 億 group, 7
                                                            ' to 10 the 萬 group, and 11 to 13 plus b the ones
                                                            ' group. For example, 12345678901234 gives
                                                            ' 壹拾貳兆參仟肆百伍拾陸億柒仟捌百玖拾萬壹仟貳百參拾肆.
                                                            If t = 14 Then
                                                                If v(2) = "0" Then
                                                                    ' The units digit of the 兆 group is zero, so 兆
                                                                    ' follows 拾 directly. 30000000000000 gives 參拾兆.
                                                                    str1 = s1(v(1)) + str3 + str7
                                                                Else
                                                                    ' Both digits of the 兆 group are spelled, so
                                                                    ' 45000000000000 gives 肆拾伍兆.
                                                                    str1 = s1(v(1)) + str3 + s1(v(2)) + str7
                                                                End If
                                                                If v(3) <> "0" Then
                                                                    ' The thousands digit of the 億 group is spelled here
                                                                    ' with 仟. In this branch it is v(3), one position
                                                                    ' later than in the thirteen-digit branch.
                                                                    str1 = str1 + s1(v(3)) + str5
                                                                ElseIf v(4) <> "0" Then
                                                                    ' As in the thirteen-digit branch, the 零 is added
                                                                    ' here only when the hundreds digit is the next one
                                                                    ' spelled. So 10030000000000 gives 壹拾兆零參百億.
                                                                    str1 = str1 + str2
                                                                End If
                                                                ' This handles the hundreds, tens and units of the 億
                                                                ' group for fourteen digits. 億 is appended in every
                                                                ' case here, except when the whole 億 group is zero.
                                                                If v(4) = "0" And v(5) = "0" And v(6) = "0" Then
                                                                    ' Only the thousands digit of the 億 group is filled,
                                                                    ' and 億 still follows. So 12300000000000 gives
                                                                    ' 壹拾貳兆參仟億.
                                                                    If v(3) <> "0" Then str1 = str1 + str9
                                                                ElseIf v(4) = "0" And v(5) = "0" And v(6) <> "0" Then
                                                                    ' The 億 group has only its units digit, so
                                                                    ' 10000600000000 gives 壹拾兆零陸億.
                                                                    str1 = str1 + str2 + s1(v(6)) + str9
                                                                ElseIf v(4) = "0" And v(5) <> "0" And v(6) <> "0" Then
                                                                    ' One 零 leads the tens and units of the 億 group, so
                                                                    ' 10000450000000 gives 壹拾兆零肆拾伍億.
                                                                    str1 = str1 + str2 + s1(v(5)) + str3 + s1(v(6)) + str9
                                                                ElseIf v(4) = "0" And v(5) <> "0" And v(6) = "0" Then
                                                                    str1 = str1 + str2 + s1(v(5)) + str3 + str9
                                                                ElseIf v(4) <> "0" And v(5) = "0" And v(6) = "0" Then
                                                                    str1 = str1 + s1(v(4)) + str4 + str9
                                                                ElseIf v(4) <> "0" And v(5) = "0" And v(6) <> "0" Then
                                                                    str1 = str1 + s1(v(4)) + str4 + str2 + s1(v(6)) + str9
                                                                ElseIf v(4) <> "0" And v(5) <> "0" And v(6) = "0" Then
                                                                    str1 = str1 + s1(v(4)) + str4 + s1(v(5)) + str3 + str9
                                                                ElseIf v(4) <> "0" And v(6) <> "0" And v(6) <> "0" Then
                                                                    str1 = str1 + s1(v(4)) + str4 + s1(v(5)) + str3 + s1(v(6)) + str9
                                                                End If
                                                                ' This is the 萬 group for fourteen digits, using
                                                                ' digits 7 to 10. An all-zero group appends nothing.
                                                                If v(7) = "0" And v(8) = "0" And v(9) = "0" And v(10) = "0" Then

                                                                ElseIf v(7) = "0" And v(8) = "0" And v(9) = "0" And v(10) <> "0" Then
                                                                    ' The 萬 group has only its units digit, so
                                                                    ' 10000000050000 gives 壹拾兆零伍萬.
                                                                    str1 = str1 + str2 + s1(v(10)) + str6
                                                                ElseIf v(7) = "0" And v(8) = "0" And v(9) <> "0" And v(10) = "0" Then
                                                                    str1 = str1 + str2 + s1(v(9)) + str3 + str6
                                                                ElseIf v(7) = "0" And v(8) = "0" And v(9) <> "0" And v(10) <> "0" Then
                                                                    str1 = str1 + str2 + s1(v(9)) + str3 + s1(v(10)) + str6
                                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) = "0" And v(10) = "0" Then
                                                                    str1 = str1 + str2 + s1(v(8)) + str4 + str6
                                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) = "0" And v(10) <> "0" Then
                                                                    str1 = str1 + str2 + s1(v(8)) + str4 + str2 + s1(v(10)) + str6
                                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) <> "0" And v(10) = "0" Then
                                                                    str1 = str1 + str2 + s1(v(8)) + str4 + s1(v(9)) + str3 + str6
                                                                ElseIf v(7) = "0" And v(8) <> "0" And v(9) <> "0" And v(10) <> "0" Then
                                                                    str1 = str1 + str2 + s1(v(8)) + str4 + s1(v(9)) + str3 + s1(v(10)) + str6
                                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) = "0" And v(10) = "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + str6
                                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) = "0" And v(10) <> "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + str2 + s1(v(10)) + str6
                                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) <> "0" And v(10) = "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + str2 + s1(v(9)) + str3 + str6
                                                                ElseIf v(7) <> "0" And v(8) = "0" And v(9) <> "0" And v(10) <> "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + str2 + s1(v(9)) + str3 + s1(v(10)) + str6
                                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) = "0" And v(10) = "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + str6
                                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) = "0" And v(10) <> "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + str2 + s1(v(10)) + str6
                                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) <> "0" And v(10) = "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + s1(v(9)) + str3 + str6
                                                                ElseIf v(7) <> "0" And v(8) <> "0" And v(9) <> "0" And v(10) <> "0" Then
                                                                    str1 = str1 + s1(v(7)) + str5 + s1(v(8)) + str4 + s1(v(9)) + str3 + s1(v(10)) + str6
                                                                End If
                                                                ' Here b is the 14th digit and v(13) is the last
                                                                ' array slot read. This is why v only needs indices
                                                                ' up to 13.
                                                                If v(11) = "0" And v(12) = "0" And v(13) = "0" And b = "0" Then

                                                                ElseIf v(11) = "0" And v(12) = "0" And v(13) = "0" And b <> "0" Then
                                                                    ' Every lower group is nearly empty, and one 零 comes
                                                                    ' before the ones digit. So 10000000000009 gives
                                                                    ' 壹拾兆零玖.
                                                                    str1 = str1 + str2 + s1(b)
                                                                ElseIf v(11) = "0" And v(12) = "0" And v(13) <> "0" And b = "0" Then
                                                                    str1 = str1 + str2 + s1(v(13)) + str3
                                                                ElseIf v(11) = "0" And v(12) = "0" And v(13) <> "0" And b <> "0" Then
                                                                    str1 = str1 + str2 + s1(v(13)) + str3 + s1(b)
                                                                ElseIf v(11) = "0" And v(12) <> "0" And v(13) = "0" And b = "0" Then
                                                                    str1 = str1 + str2 + s1(v(12)) + str4
                                                                ElseIf v(11) = "0" And v(12) <> "0" And v(13) = "0" And b <> "0" Then
                                                                    str1 = str1 + str2 + s1(v(12)) + str4 + str2 + s1(b)
                                                                ElseIf v(11) = "0" And v(12) <> "0" And v(13) <> "0" And b = "0" Then
                                                                    str1 = str1 + str2 + s1(v(12)) + str4 + s1(v(13)) + str3
                                                                ElseIf v(11) = "0" And v(12) <> "0" And v(13) <> "0" And b <> "0" Then
                                                                    str1 = str1 + str2 + s1(v(12)) + str4 + s1(v(13)) + str3 + s1(b)
                                                                ElseIf v(11) <> "0" And v(12) = "0" And v(13) = "0" And b = "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5
                                                                ElseIf v(11) <> "0" And v(12) = "0" And v(13) = "0" And b <> "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5 + str2 + s1(b)
                                                                ElseIf v(11) <> "0" And v(12) = "0" And v(13) <> "0" And b = "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5 + str2 + s1(v(13)) + str3
                                                                ElseIf v(11) <> "0" And v(12) = "0" And v(13) <> "0" And b <> "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5 + str2 + s1(v(13)) + str3 + s1(b)
                                                                ElseIf v(11) <> "0" And v(12) <> "0" And v(13) = "0" And b = "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5 + s1(v(12)) + str4
                                                                ElseIf v(11) <> "0" And v(12) <> "0" And v(13) = "0" And b <> "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5 + s1(v(12)) + str4 + str2 + s1(b)
                                                                ElseIf v(11) <> "0" And v(12) <> "0" And v(13) <> "0" And b = "0" Then
                                                                    str1 = str1 + s1(v(11)) + str5 + s1(v(12)) + str4 + s1(v(13)) + str3
                                                                ElseIf v(11) <> "0" And v(12) <> "0" And v(13) <> "0" And b <> "0" Then
                                                                    ' The largest amount that produces text is
                                                                    ' 99999999999999, which gives
                                                                    ' 玖拾玖兆玖仟玖百玖拾玖億玖仟玖百玖拾玖萬玖仟玖百玖拾玖.
                                                                    str1 = str1 + s1(v(11)) + str5 + s1(v(12)) + str4 + s1(v(13)) + str3 + s1(b)
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' For 15 or more digits, for example 100000000000000, no branch assigns str1 and an empty
        ' string comes back. Callers must treat an empty result as "amount too long" rather than
        ' as a valid amount.
        Return str1
    End Function

End Class
End Namespace

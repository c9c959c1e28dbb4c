' Stand-in for ThaiSeg.exe, the outside segmenter that Form1's Run starts as
'   ThaiSeg.exe "<input>" <output> /w|/s /vb
' It reads the input and writes the output in Encoding.Default, keeps the lines as they are,
' and puts "|" between the segments of each line.
' /w: word breaks from libthai (Debian package libthai0).
' /s: no served package segments Thai syllables, so this mode is a plain rule: the word
' breaks, and inside a word a break before each leading vowel, and before each consonant
' that is directly followed by a vowel sign or tone mark, unless a leading vowel stands just
' before that consonant.
Module ThaiSeg
    Declare Function th_brk_new Lib "libthai.so.0" (ByVal dictpath As IntPtr) As IntPtr
    Declare Function th_brk_wc_find_breaks Lib "libthai.so.0" (ByVal brk As IntPtr, ByVal s As Integer(), ByVal pos As Integer(), ByVal pos_sz As IntPtr) As Integer

    Function Main(ByVal args As String()) As Integer
        If Not File.Exists(args(0)) Then
            Console.Error.WriteLine("ThaiSeg: input file " & args(0) & " does not exist")
            Return 1
        End If
        Dim syllables As Boolean = (args(2) = "/s")
        Dim brk As IntPtr = th_brk_new(IntPtr.Zero)
        Dim text As String = File.ReadAllText(args(0), Encoding.Default)
        text = Regex.Replace(text, "[^\r\n]+", Function(m) Segment(brk, m.Value, syllables))
        ' As bytes, so that no byte order mark is added where Encoding.Default is UTF-8.
        File.WriteAllBytes(args(1), Encoding.Default.GetBytes(text))
        Return 0
    End Function

    Function Segment(ByVal brk As IntPtr, ByVal line As String, ByVal syllables As Boolean) As String
        ' Code points ending in 0; VB's bound is the last index, so s and pos have Length + 1 places.
        Dim s(line.Length) As Integer
        For i As Integer = 0 To line.Length - 1
            s(i) = AscW(line(i))
        Next
        Dim pos(line.Length) As Integer
        Dim count As Integer = th_brk_wc_find_breaks(brk, s, pos, New IntPtr(pos.Length))
        Dim isBreak(line.Length) As Boolean
        Dim wordStart As Integer = 0
        For k As Integer = 0 To count
            Dim wordEnd As Integer = If(k < count, pos(k), line.Length)
            isBreak(wordEnd) = True
            If syllables Then
                For i As Integer = wordStart + 1 To wordEnd - 1
                    If IsLeadingVowel(line(i)) OrElse (IsConsonant(line(i)) AndAlso i + 1 < wordEnd AndAlso IsMark(line(i + 1)) AndAlso Not IsLeadingVowel(line(i - 1))) Then
                        isBreak(i) = True
                    End If
                Next
            End If
            wordStart = wordEnd
        Next
        Dim result As New StringBuilder()
        For i As Integer = 0 To line.Length - 1
            If i > 0 AndAlso isBreak(i) Then result.Append("|")
            result.Append(line(i))
        Next
        Return result.ToString()
    End Function

    Function IsLeadingVowel(ByVal c As Char) As Boolean
        Return c >= ChrW(&HE40) AndAlso c <= ChrW(&HE44)
    End Function

    Function IsConsonant(ByVal c As Char) As Boolean
        Return c >= ChrW(&HE01) AndAlso c <= ChrW(&HE2E)
    End Function

    ' A vowel sign or tone mark that follows its consonant.
    Function IsMark(ByVal c As Char) As Boolean
        Return (c >= ChrW(&HE30) AndAlso c <= ChrW(&HE3A)) OrElse (c >= ChrW(&HE47) AndAlso c <= ChrW(&HE4E))
    End Function
End Module

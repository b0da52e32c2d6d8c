' Two value-type records of per-number error slots, each field named after an error number.
' se_errors_format keeps one array of one-character strings per error number, and those arrays
' exist only after Initialize has run on the instance, so callers must call Initialize before
' indexing any of them. hs_errors_format keeps numbers 001 to 044 as Char arrays and 045 to 049 as
' plain strings, and it has no initializing method here. Both carry VB fixed-length and interop
' marshaling attributes, which take effect when the records pass through VB file I/O or unmanaged
' marshaling.
Partial Module kj_DataChkCommon

Partial Public Structure se_errors_format
    ''' <summary>
    ''' ReDim without Preserve allocates new arrays on every call, so a second call discards every
    ''' flag stored so far. New String elements start as Nothing rather than a one-character string,
    ''' so readers must treat Nothing as unset. Because the structure is a value type, call this on
    ''' the variable itself; calling it on a copy, such as one returned by a property or collection
    ''' indexer, sizes the copy's arrays and leaves the original untouched.
    ''' </summary>
    Public Sub Initialize()
        ' The bound is inclusive, so ReDim x(12) yields 13 slots indexed 0 to 12. Numbers 124 and
        ' 126 get one slot fewer than the 130 to 152 group below, and reading index 13 here throws
        ' IndexOutOfRangeException.
        ReDim err_no_124(12)        '## 2014/03/08 Add
        ReDim err_no_126(12)        '## 2014/03/08 Add
        ' Upper bound 13 gives 14 slots, 0 to 13. A loop over 0 to 13 fits every array from 130
        ' through 152, but not 124, 126, 192 to 195 or 225.
        ReDim err_no_130(13)        '## 2014/03/10 Add
        ReDim err_no_131(13)        '## 2014/03/10 Add
        ReDim err_no_133(13)        '## 2014/03/10 Add
        ReDim err_no_135(13)        '## 2014/03/10 Add
        ReDim err_no_136(13)        '## 2014/03/10 Add
        ReDim err_no_137(13)        '## 2014/03/10 Add
        ReDim err_no_138(13)        '## 2014/03/10 Add
        ReDim err_no_139(13)        '## 2014/03/10 Add
        ReDim err_no_140(13)        '## 2014/03/10 Add
        ReDim err_no_141(13)        '## 2014/03/10 Add
        ReDim err_no_142(13)        '## 2014/03/10 Add
        ReDim err_no_143(13)        '## 2014/03/10 Add
        ReDim err_no_144(13)        '## 2014/03/10 Add
        ' From here to 152 the bound stays at 13, so all of these arrays share one index range
        ' with the group above.
        ReDim err_no_145(13)        'Ver8.0.0.3
        ReDim err_no_146(13)        'Ver8.0.0.3
        ReDim err_no_147(13)        'Ver8.0.0.3
        ReDim err_no_148(13)        'Ver8.0.0.3
        ReDim err_no_149(13)        'Ver8.0.0.3
        ' The sequence skips 150; no err_no_150 field exists, so only the numbers listed have
        ' storage.
        ReDim err_no_151(13)        'Ver8.0.3.4
        ReDim err_no_152(13)        'Ver8.0.3.4

        ' 192 to 195 and 225 return to upper bound 12, the same 13 slots as 124 and 126.
        ReDim err_no_192(12)        'Ver8.0.0.3
        ReDim err_no_193(12)        'Ver8.0.0.3
        ReDim err_no_194(12)        'Ver8.0.0.3
        ReDim err_no_195(12)        'Ver8.0.0.3
        ' Every array field declared below has a ReDim in this method. A field added to the
        ' structure needs a matching line here, or it stays Nothing and any index into it throws
        ' NullReferenceException.
        ReDim err_no_225(12)        '## 2014/03/08 Add
    End Sub
    ''' <summary>
    ''' The declaration gives the array no length; its size comes only from Initialize. Each field
    ''' carries the same pair of one-character attributes as its neighbours.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_124() As String
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_126() As String
    ''' <summary>
    ''' Copying a se_errors_format value copies only the array references, so both copies read and
    ''' write the same elements. Independent flags need a separate Initialize on the copy or cloned
    ''' arrays.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_130() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_131() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_133() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_135() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_136() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_137() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_138() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_139() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_140() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_141() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_142() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_143() As String      '## 2014/03/10 Add
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_144() As String      '## 2014/03/10 Add
    ''' <summary>
    ''' These fields follow the same pattern as those above. Each has a matching ReDim with bound 13
    ''' in Initialize.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_145() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_146() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_147() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_148() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_149() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_151() As String      'Ver8.0.3.4
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_152() As String      'Ver8.0.3.4

    ''' <summary>
    ''' The arrays from 192 onward are sized to bound 12 in Initialize, one slot shorter than the
    ''' 130 to 152 group.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_192() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_193() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_194() As String      'Ver8.0.0.3
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_195() As String      'Ver8.0.0.3
    ''' <summary>
    ''' Last array field of the structure. Its 13 slots, 0 to 12, are allocated by the final ReDim
    ''' in Initialize.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> Public err_no_225() As String      '## 2014/03/08 Add

End Structure

''' <summary>
''' No method sizes these fields. On a New or default instance every field, the Char arrays
''' included, is Nothing, so callers must allocate each array before writing. For example, ReDim
''' err_no_001(0) gives exactly one element, which matches the one-Char marshaling size.
''' </summary>
Public Structure hs_errors_format
    ''' <summary>
    ''' Since the flag type is Char, compare against the characters "0"c and "1"c, not the numbers 0
    ''' and 1. ByValArray with SizeConst 1 places one Char inline for this field when the record is
    ''' marshaled.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_001() As Char      '0:なし 1:エラー有り
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_002() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_003() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_004() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_005() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_006() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_007() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_008() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_009() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_010() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_011() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_012() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_013() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_014() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_015() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_016() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_017() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_018() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_019() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_020() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_021() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_022() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_023() As Char
    ''' <summary>
    ''' Fields 001 to 044 share one declaration form. Each is a separately allocated Char array that
    ''' is empty (Nothing) until assigned.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_024() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_025() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_026() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_027() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_028() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_029() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_030() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_031() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_032() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_033() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_034() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_035() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_036() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_037() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_038() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_039() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_040() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_041() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_042() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_043() As Char
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Public err_no_044() As Char
    ''' <summary>
    ''' From 045 on, the fields are plain Strings, not arrays, so they need no allocation before
    ''' assignment. ByValTStr with SizeConst 2 reserves two characters inline when marshaled and
    ''' keeps room for a terminating null, so at most one character crosses. VBFixedString(1)
    ''' likewise fixes the field at one character for VB file I/O.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public err_no_045 As String
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public err_no_046 As String
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public err_no_047 As String
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public err_no_048 As String
    ''' <summary>
    ''' Like 045 to 048, this unset string is Nothing rather than a blank character. Code that reads
    ''' it must allow for Nothing before comparing or taking its first character.
    ''' </summary>
    <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public err_no_049 As String
End Structure

End Module

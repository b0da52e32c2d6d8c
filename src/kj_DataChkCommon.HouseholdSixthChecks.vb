Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports System.Text

Partial Module kj_DataChkCommon
    '========================================================================================
    'MODULE NAME  : kj_DataChkCommon
    'FUNCION NAME : SE_chkSetaiSixth
    'FUNCION     : 世帯情報(SIXTH)の編集チェック
    'PARAMETER   : な　し
    'RETURN      : True=正常、False=エラーあり
    '           :
    'INCLUDE     : な　し
    'CAUTION     : な　し
    '========================================================================================
    Public Function SE_chkSetaiSixth() As Boolean
        ' Runs four separate format checks over the household data. A failing section gets its own
        ' error number, its own row of item labels and its own flag. All four sections are checked
        ' even after one fails, so one call can report several errors. The result is True only if
        ' every section passes and no runtime error occurs.
        Dim msgBuf As String
        '
        msgBuf = ""
        ' From here on, errors are not thrown to the caller. The caller gets False with err_no_000
        ' set. An error raised inside the handler itself is the exception, since VB passes that
        ' one on to the caller.
        On Error GoTo GLF_ERR_HANDLER
        ' 正常をセット
        SE_chkSetaiSixth = True
        ' Starts as a pass; each section can only turn the result to False.
        With kj_se_details_rec
            ' Or in VB does not short-circuit, so kj_ChkPeriod runs on every field even after one
            ' has failed. OrElse would stop at the first failure. That changes behaviour only if
            ' kj_ChkPeriod does more than return a result. Trim strips leading and trailing spaces
            ' before each check, so padded fields are judged by their content.
            If (Not kj_ChkPeriod(Trim(.A_01))) Or
                (Not kj_ChkPeriod(Trim(.A_02))) Or
                (Not kj_ChkPeriod(Trim(.A_03))) Or
                (Not kj_ChkPeriod(Trim(.A_04))) Or
                (Not kj_ChkPeriod(Trim(.A_05))) Or
                (Not kj_ChkPeriod(Trim(.A_06))) Or
                (Not kj_ChkPeriod(Trim(.A_07))) Or
                (Not kj_ChkPeriod(Trim(.A_08))) Or
                (Not kj_ChkPeriod(Trim(kj_header_rec.A_22))) Or
                (Not kj_ChkPeriod(Trim(kj_header_rec.A_23))) Or
                (Not kj_ChkPeriod(Trim(.A_09))) Or
                (Not kj_ChkPeriod(Trim(.A_11))) Or
                (Not kj_ChkPeriod(Trim(.A_13))) Or
                (Not kj_ChkPeriod(Trim(.A_14))) Or
                (Not kj_ChkPeriod(Trim(.A_18))) Or
                (Not kj_ChkPeriod(Trim(.A_19))) Or
                (Not kj_ChkPeriod(Trim(.A_15))) Or
                (Not kj_ChkPeriod(Trim(.A_16))) Or
                (Not kj_ChkPeriod(Trim(.A_20))) Or
                (Not kj_ChkPeriod(Trim(.A_21))) Then
                ' The error number is set before the labels are built. If building a label raises
                ' an error, the handler runs with err_no_239 already "1" and row 567 only partly
                ' filled. This function only ever sets these values, never clears them.
                datacheck_se_errors.err_no_239 = "1"
                ' Every label of the section is written whenever any one field fails. The list
                ' names all items to review, not only the failing one. Column n follows the order
                ' of the operands in the condition, not numeric order. Each label becomes exactly
                ' 8 bytes: "A01" plus one NUL is 4 characters, padded to 8 with NULs, and an ASCII
                ' character is one byte in code page 932. PadRight never truncates, so a label of
                ' 8 or more characters would give more than 8 bytes.
                kj_errmsg_item_info_se.Item(567, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A01" & vbNullChar).PadRight(8, ChrW(0)))
                ' A02 lands at column 1 because .A_02 is the second operand of the condition.
                ' "A02" and a NUL make 4 characters, so PadRight adds four more NULs to reach 8.
                kj_errmsg_item_info_se.Item(567, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("A02" & vbNullChar).PadRight(8, ChrW(0)))
                ' Column 2 pairs with .A_03, the third operand. In bytes the label is 0x41, 0x30,
                ' 0x33 and then five zero bytes, one per character in code page 932.
                kj_errmsg_item_info_se.Item(567, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("A03" & vbNullChar).PadRight(8, ChrW(0)))
                ' Encoding.GetBytes returns a new array on every call, so the label at column 3
                ' shares no storage with the Item_no of any other column.
                kj_errmsg_item_info_se.Item(567, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("A04" & vbNullChar).PadRight(8, ChrW(0)))
                ' Column 4 holds A05. The assignment replaces whatever array Item_no held before,
                ' so a label left from an earlier call is overwritten, not merged.
                kj_errmsg_item_info_se.Item(567, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("A05" & vbNullChar).PadRight(8, ChrW(0)))
                ' A06 goes to column 5, matching the sixth operand, .A_06.
                kj_errmsg_item_info_se.Item(567, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("A06" & vbNullChar).PadRight(8, ChrW(0)))
                ' A07 is written at column 6 even when .A_07 itself passed, because a failure in
                ' any operand of the condition enters this branch.
                kj_errmsg_item_info_se.Item(567, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("A07" & vbNullChar).PadRight(8, ChrW(0)))
                ' A08 at column 7 is the last of the eight consecutive detail fields. Columns 8
                ' and 9 then hold the two fields read from kj_header_rec.
                kj_errmsg_item_info_se.Item(567, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, ChrW(0)))
                ' A22 and A23 are read from kj_header_rec, not kj_se_details_rec, yet they are
                ' checked and reported with this section under err_no_239. They take columns 8 and
                ' 9 because they sit between A_08 and A_09 in the condition.
                kj_errmsg_item_info_se.Item(567, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, ChrW(0)))
                ' A23 at column 9 is the second header field. If A_22 or A_23 moves in the
                ' condition, these two labels must move with it to keep columns and operands
                ' aligned.
                kj_errmsg_item_info_se.Item(567, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, ChrW(0)))
                ' A09 is the eleventh operand, so it sits at column 10 rather than column 8. The
                ' two header fields before it shift it by two.
                kj_errmsg_item_info_se.Item(567, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("A09" & vbNullChar).PadRight(8, ChrW(0)))
                ' A11 takes column 11 directly after A09. .A_10 is not in the condition, and no
                ' column is kept for it.
                kj_errmsg_item_info_se.Item(567, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("A11" & vbNullChar).PadRight(8, ChrW(0)))
                ' A13 is at column 12. .A_12 is not checked either, so the field numbering skips
                ' again with no gap in the columns.
                kj_errmsg_item_info_se.Item(567, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("A13" & vbNullChar).PadRight(8, ChrW(0)))
                ' A14 at column 13 is the last label before the A18 and A19 pair, which comes
                ' ahead of A15 and A16.
                kj_errmsg_item_info_se.Item(567, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("A14" & vbNullChar).PadRight(8, ChrW(0)))
                ' A18 and A19 are checked before A15 and A16, and their labels keep that order at
                ' columns 14 to 17. Anything that reads these columns by position has to follow
                ' this order.
                kj_errmsg_item_info_se.Item(567, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("A18" & vbNullChar).PadRight(8, ChrW(0)))
                ' A19 at column 15 matches the sixteenth operand, .A_19, which directly follows
                ' .A_18 in the condition.
                kj_errmsg_item_info_se.Item(567, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("A19" & vbNullChar).PadRight(8, ChrW(0)))
                ' A15 at column 16 comes after A19. Anyone expecting numeric order would look for
                ' it two columns earlier, at 14.
                kj_errmsg_item_info_se.Item(567, 16).Item_no = Encoding.GetEncoding(932).GetBytes(("A15" & vbNullChar).PadRight(8, ChrW(0)))
                ' A16 at column 17 matches .A_16, the eighteenth operand.
                kj_errmsg_item_info_se.Item(567, 17).Item_no = Encoding.GetEncoding(932).GetBytes(("A16" & vbNullChar).PadRight(8, ChrW(0)))
                ' A20 is at column 18. .A_17 is not among the checked fields, so nothing sits
                ' between A16 and A20.
                kj_errmsg_item_info_se.Item(567, 18).Item_no = Encoding.GetEncoding(932).GetBytes(("A20" & vbNullChar).PadRight(8, ChrW(0)))
                ' A21 at column 19 closes row 567 with 20 labels in columns 0 to 19, one for each
                ' of the 20 operands. The row therefore needs at least 20 item slots.
                kj_errmsg_item_info_se.Item(567, 19).Item_no = Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, ChrW(0)))
                ' Err_Flg gets two bytes, "1" and a NUL, in code page 932. It uses the same row,
                ' 567, as the labels above. Each error number pairs with a row 328 higher: 239
                ' with 567, 240 with 568, 241 with 569, 242 with 570.
                kj_errmsg_info_se.Err_Renamed(567).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ' Nothing after the initial True sets the result back to True. A later section
                ' that passes cannot undo an earlier failure. There is no Exit here, so the
                ' remaining sections still run and set their own flags.
                SE_chkSetaiSixth = False
            End If
            '-----------------------------------------------------------------------------------
            ' 旧医療分保険者別所得状況  ※０以外で編集
            '     B01〜B10,B21〜B30,B41〜B50,E01〜E09,E21〜E29,E41〜E49,C01〜C09,C21〜C29,C41〜C49
            '-----------------------------------------------------------------------------------
            If (Not kj_ChkPeriod(Trim(.B_01))) Or
                (Not kj_ChkPeriod(Trim(.B_02))) Or
                (Not kj_ChkPeriod(Trim(.B_03))) Or
                (Not kj_ChkPeriod(Trim(.B_04))) Or
                (Not kj_ChkPeriod(Trim(.B_05))) Or
                (Not kj_ChkPeriod(Trim(.B_06))) Or
                (Not kj_ChkPeriod(Trim(.B_07))) Or
                (Not kj_ChkPeriod(Trim(.B_08))) Or
                (Not kj_ChkPeriod(Trim(.B_09))) Or
                (Not kj_ChkPeriod(Trim(.B_10))) Or
                (Not kj_ChkPeriod(Trim(.B_21))) Or
                (Not kj_ChkPeriod(Trim(.B_22))) Or
                (Not kj_ChkPeriod(Trim(.B_23))) Or
                (Not kj_ChkPeriod(Trim(.B_24))) Or
                (Not kj_ChkPeriod(Trim(.B_25))) Or
                (Not kj_ChkPeriod(Trim(.B_26))) Or
                (Not kj_ChkPeriod(Trim(.B_27))) Or
                (Not kj_ChkPeriod(Trim(.B_28))) Or
                (Not kj_ChkPeriod(Trim(.B_29))) Or
                (Not kj_ChkPeriod(Trim(.B_30))) Or
                (Not kj_ChkPeriod(Trim(.B_41))) Or
                (Not kj_ChkPeriod(Trim(.B_42))) Or
                (Not kj_ChkPeriod(Trim(.B_43))) Or
                (Not kj_ChkPeriod(Trim(.B_44))) Or
                (Not kj_ChkPeriod(Trim(.B_45))) Or
                (Not kj_ChkPeriod(Trim(.B_46))) Or
                (Not kj_ChkPeriod(Trim(.B_47))) Or
                (Not kj_ChkPeriod(Trim(.B_48))) Or
                (Not kj_ChkPeriod(Trim(.B_49))) Or
                (Not kj_ChkPeriod(Trim(.B_50))) Or
                (Not kj_ChkPeriod(Trim(.E_01))) Or
                (Not kj_ChkPeriod(Trim(.E_02))) Or
                (Not kj_ChkPeriod(Trim(.E_03))) Or
                (Not kj_ChkPeriod(Trim(.E_04))) Or
                (Not kj_ChkPeriod(Trim(.E_05))) Or
                (Not kj_ChkPeriod(Trim(.E_06))) Or
                (Not kj_ChkPeriod(Trim(.E_07))) Or
                (Not kj_ChkPeriod(Trim(.E_08))) Or
                (Not kj_ChkPeriod(Trim(.E_09))) Or
                (Not kj_ChkPeriod(Trim(.E_21))) Or
                (Not kj_ChkPeriod(Trim(.E_22))) Or
                (Not kj_ChkPeriod(Trim(.E_23))) Or
                (Not kj_ChkPeriod(Trim(.E_24))) Or
                (Not kj_ChkPeriod(Trim(.E_25))) Or
                (Not kj_ChkPeriod(Trim(.E_26))) Or
                (Not kj_ChkPeriod(Trim(.E_27))) Or
                (Not kj_ChkPeriod(Trim(.E_28))) Or
                (Not kj_ChkPeriod(Trim(.E_29))) Or
                (Not kj_ChkPeriod(Trim(.E_41))) Or
                (Not kj_ChkPeriod(Trim(.E_42))) Or
                (Not kj_ChkPeriod(Trim(.E_43))) Or
                (Not kj_ChkPeriod(Trim(.E_44))) Or
                (Not kj_ChkPeriod(Trim(.E_45))) Or
                (Not kj_ChkPeriod(Trim(.E_46))) Or
                (Not kj_ChkPeriod(Trim(.E_47))) Or
                (Not kj_ChkPeriod(Trim(.E_48))) Or
                (Not kj_ChkPeriod(Trim(.E_49))) Or
                (Not kj_ChkPeriod(Trim(.C_01))) Or
                (Not kj_ChkPeriod(Trim(.C_02))) Or
                (Not kj_ChkPeriod(Trim(.C_03))) Or
                (Not kj_ChkPeriod(Trim(.C_04))) Or
                (Not kj_ChkPeriod(Trim(.C_05))) Or
                (Not kj_ChkPeriod(Trim(.C_06))) Or
                (Not kj_ChkPeriod(Trim(.C_07))) Or
                (Not kj_ChkPeriod(Trim(.C_08))) Or
                (Not kj_ChkPeriod(Trim(.C_09))) Or
                (Not kj_ChkPeriod(Trim(.C_21))) Or
                (Not kj_ChkPeriod(Trim(.C_22))) Or
                (Not kj_ChkPeriod(Trim(.C_23))) Or
                (Not kj_ChkPeriod(Trim(.C_24))) Or
                (Not kj_ChkPeriod(Trim(.C_25))) Or
                (Not kj_ChkPeriod(Trim(.C_26))) Or
                (Not kj_ChkPeriod(Trim(.C_27))) Or
                (Not kj_ChkPeriod(Trim(.C_28))) Or
                (Not kj_ChkPeriod(Trim(.C_29))) Or
                (Not kj_ChkPeriod(Trim(.C_41))) Or
                (Not kj_ChkPeriod(Trim(.C_42))) Or
                (Not kj_ChkPeriod(Trim(.C_43))) Or
                (Not kj_ChkPeriod(Trim(.C_44))) Or
                (Not kj_ChkPeriod(Trim(.C_45))) Or
                (Not kj_ChkPeriod(Trim(.C_46))) Or
                (Not kj_ChkPeriod(Trim(.C_47))) Or
                (Not kj_ChkPeriod(Trim(.C_48))) Or
                (Not kj_ChkPeriod(Trim(.C_49))) Then
                ' The second section is still inside the With block. It covers 84 fields: B01–B10,
                ' B21–B30 and B41–B50 (30), then E01–E09, E21–E29 and E41–E49 (27), then C01–C09,
                ' C21–C29 and C41–C49 (27). A field added to the condition needs its label at the
                ' matching column, and later columns move up by one.
                datacheck_se_errors.err_no_240 = "1"
                ' All 84 labels are written whenever any one field of the section fails. Columns
                ' run 0 to 83 in the same order as the condition.
                kj_errmsg_item_info_se.Item(568, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("B01" & vbNullChar).PadRight(8, ChrW(0)))
                ' For B01 to B10 the column is the field number minus 1, so B02 gives 2 − 1 = 1.
                kj_errmsg_item_info_se.Item(568, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("B02" & vbNullChar).PadRight(8, ChrW(0)))
                ' B03 is at column 3 − 1 = 2 and pairs with the third operand, .B_03.
                kj_errmsg_item_info_se.Item(568, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("B03" & vbNullChar).PadRight(8, ChrW(0)))
                ' B04 is at column 3. "B04" and a NUL are 4 characters, so the label is padded
                ' with four NULs to 8 bytes.
                kj_errmsg_item_info_se.Item(568, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("B04" & vbNullChar).PadRight(8, ChrW(0)))
                ' B05 is at column 4, matching .B_05, the fifth operand.
                kj_errmsg_item_info_se.Item(568, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("B05" & vbNullChar).PadRight(8, ChrW(0)))
                ' B06 is at column 5. It is written even when only a C or E field failed, because
                ' the whole section shares one branch.
                kj_errmsg_item_info_se.Item(568, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("B06" & vbNullChar).PadRight(8, ChrW(0)))
                ' B07 is at column 6, by the rule 7 − 1.
                kj_errmsg_item_info_se.Item(568, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("B07" & vbNullChar).PadRight(8, ChrW(0)))
                ' B08 is at column 7, by the rule 8 − 1.
                kj_errmsg_item_info_se.Item(568, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("B08" & vbNullChar).PadRight(8, ChrW(0)))
                ' B09 is at column 8, the ninth of the thirty B columns.
                kj_errmsg_item_info_se.Item(568, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("B09" & vbNullChar).PadRight(8, ChrW(0)))
                ' B10 at column 9 ends the first block of ten. "B10" is still three characters, so
                ' its label is 8 bytes like the others.
                kj_errmsg_item_info_se.Item(568, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("B10" & vbNullChar).PadRight(8, ChrW(0)))
                ' B21 follows B10 directly at column 10. Gaps in field numbers leave no gaps in
                ' columns.
                kj_errmsg_item_info_se.Item(568, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("B21" & vbNullChar).PadRight(8, ChrW(0)))
                ' From B21 to B30 the column is the field number minus 11, so B22 gives 22 − 11 =
                ' 11.
                kj_errmsg_item_info_se.Item(568, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("B22" & vbNullChar).PadRight(8, ChrW(0)))
                ' B23 is at column 23 − 11 = 12.
                kj_errmsg_item_info_se.Item(568, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("B23" & vbNullChar).PadRight(8, ChrW(0)))
                ' B24 is at column 13 and matches .B_24, the fourteenth operand.
                kj_errmsg_item_info_se.Item(568, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("B24" & vbNullChar).PadRight(8, ChrW(0)))
                ' B25 is at column 14.
                kj_errmsg_item_info_se.Item(568, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("B25" & vbNullChar).PadRight(8, ChrW(0)))
                ' B26 is at column 15.
                kj_errmsg_item_info_se.Item(568, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("B26" & vbNullChar).PadRight(8, ChrW(0)))
                ' B27 is at column 16.
                kj_errmsg_item_info_se.Item(568, 16).Item_no = Encoding.GetEncoding(932).GetBytes(("B27" & vbNullChar).PadRight(8, ChrW(0)))
                ' B28 is at column 17.
                kj_errmsg_item_info_se.Item(568, 17).Item_no = Encoding.GetEncoding(932).GetBytes(("B28" & vbNullChar).PadRight(8, ChrW(0)))
                ' B29 is at column 18.
                kj_errmsg_item_info_se.Item(568, 18).Item_no = Encoding.GetEncoding(932).GetBytes(("B29" & vbNullChar).PadRight(8, ChrW(0)))
                ' B30 at column 19 ends the second B block, ten columns after B21 at column 10.
                kj_errmsg_item_info_se.Item(568, 19).Item_no = Encoding.GetEncoding(932).GetBytes(("B30" & vbNullChar).PadRight(8, ChrW(0)))
                ' B41 to B50 take columns 20 to 29, which closes the 30 B labels.
                kj_errmsg_item_info_se.Item(568, 20).Item_no = Encoding.GetEncoding(932).GetBytes(("B41" & vbNullChar).PadRight(8, ChrW(0)))
                ' For B41 to B50 the column is the field number minus 21, so B42 gives 42 − 21 =
                ' 21.
                kj_errmsg_item_info_se.Item(568, 21).Item_no = Encoding.GetEncoding(932).GetBytes(("B42" & vbNullChar).PadRight(8, ChrW(0)))
                ' B43 is at column 43 − 21 = 22.
                kj_errmsg_item_info_se.Item(568, 22).Item_no = Encoding.GetEncoding(932).GetBytes(("B43" & vbNullChar).PadRight(8, ChrW(0)))
                ' B44 is at column 23.
                kj_errmsg_item_info_se.Item(568, 23).Item_no = Encoding.GetEncoding(932).GetBytes(("B44" & vbNullChar).PadRight(8, ChrW(0)))
                ' B45 is at column 24.
                kj_errmsg_item_info_se.Item(568, 24).Item_no = Encoding.GetEncoding(932).GetBytes(("B45" & vbNullChar).PadRight(8, ChrW(0)))
                ' B46 is at column 25.
                kj_errmsg_item_info_se.Item(568, 25).Item_no = Encoding.GetEncoding(932).GetBytes(("B46" & vbNullChar).PadRight(8, ChrW(0)))
                ' B47 is at column 26.
                kj_errmsg_item_info_se.Item(568, 26).Item_no = Encoding.GetEncoding(932).GetBytes(("B47" & vbNullChar).PadRight(8, ChrW(0)))
                ' B48 is at column 27.
                kj_errmsg_item_info_se.Item(568, 27).Item_no = Encoding.GetEncoding(932).GetBytes(("B48" & vbNullChar).PadRight(8, ChrW(0)))
                ' B49 is at column 28.
                kj_errmsg_item_info_se.Item(568, 28).Item_no = Encoding.GetEncoding(932).GetBytes(("B49" & vbNullChar).PadRight(8, ChrW(0)))
                ' B50 is at column 29, the 30th label of the row, since columns start at 0.
                kj_errmsg_item_info_se.Item(568, 29).Item_no = Encoding.GetEncoding(932).GetBytes(("B50" & vbNullChar).PadRight(8, ChrW(0)))
                ' E blocks hold nine fields where B blocks hold ten, so E01–E09 take columns 30 to
                ' 38. Column arithmetic differs between the B group and the E and C groups.
                kj_errmsg_item_info_se.Item(568, 30).Item_no = Encoding.GetEncoding(932).GetBytes(("E01" & vbNullChar).PadRight(8, ChrW(0)))
                ' For E01 to E09 the column is 29 plus the field number, so E02 gives 29 + 2 = 31.
                kj_errmsg_item_info_se.Item(568, 31).Item_no = Encoding.GetEncoding(932).GetBytes(("E02" & vbNullChar).PadRight(8, ChrW(0)))
                ' E03 is at column 29 + 3 = 32, pairing with .E_03.
                kj_errmsg_item_info_se.Item(568, 32).Item_no = Encoding.GetEncoding(932).GetBytes(("E03" & vbNullChar).PadRight(8, ChrW(0)))
                ' E04 is at column 33.
                kj_errmsg_item_info_se.Item(568, 33).Item_no = Encoding.GetEncoding(932).GetBytes(("E04" & vbNullChar).PadRight(8, ChrW(0)))
                ' E05 is at column 34.
                kj_errmsg_item_info_se.Item(568, 34).Item_no = Encoding.GetEncoding(932).GetBytes(("E05" & vbNullChar).PadRight(8, ChrW(0)))
                ' E06 is at column 35.
                kj_errmsg_item_info_se.Item(568, 35).Item_no = Encoding.GetEncoding(932).GetBytes(("E06" & vbNullChar).PadRight(8, ChrW(0)))
                ' E07 is at column 36.
                kj_errmsg_item_info_se.Item(568, 36).Item_no = Encoding.GetEncoding(932).GetBytes(("E07" & vbNullChar).PadRight(8, ChrW(0)))
                ' E08 is at column 37.
                kj_errmsg_item_info_se.Item(568, 37).Item_no = Encoding.GetEncoding(932).GetBytes(("E08" & vbNullChar).PadRight(8, ChrW(0)))
                ' E09 at column 38 ends the first E block. .E_10 is not checked, so the next
                ' column goes to E21.
                kj_errmsg_item_info_se.Item(568, 38).Item_no = Encoding.GetEncoding(932).GetBytes(("E09" & vbNullChar).PadRight(8, ChrW(0)))
                ' E21 starts at 30 + 9 = 39.
                kj_errmsg_item_info_se.Item(568, 39).Item_no = Encoding.GetEncoding(932).GetBytes(("E21" & vbNullChar).PadRight(8, ChrW(0)))
                ' For E21 to E29 the column is the field number plus 18, so E22 gives 22 + 18 =
                ' 40.
                kj_errmsg_item_info_se.Item(568, 40).Item_no = Encoding.GetEncoding(932).GetBytes(("E22" & vbNullChar).PadRight(8, ChrW(0)))
                ' E23 is at column 23 + 18 = 41.
                kj_errmsg_item_info_se.Item(568, 41).Item_no = Encoding.GetEncoding(932).GetBytes(("E23" & vbNullChar).PadRight(8, ChrW(0)))
                ' E24 is at column 42.
                kj_errmsg_item_info_se.Item(568, 42).Item_no = Encoding.GetEncoding(932).GetBytes(("E24" & vbNullChar).PadRight(8, ChrW(0)))
                ' E25 is at column 43.
                kj_errmsg_item_info_se.Item(568, 43).Item_no = Encoding.GetEncoding(932).GetBytes(("E25" & vbNullChar).PadRight(8, ChrW(0)))
                ' E26 is at column 44.
                kj_errmsg_item_info_se.Item(568, 44).Item_no = Encoding.GetEncoding(932).GetBytes(("E26" & vbNullChar).PadRight(8, ChrW(0)))
                ' E27 is at column 45.
                kj_errmsg_item_info_se.Item(568, 45).Item_no = Encoding.GetEncoding(932).GetBytes(("E27" & vbNullChar).PadRight(8, ChrW(0)))
                ' E28 is at column 46.
                kj_errmsg_item_info_se.Item(568, 46).Item_no = Encoding.GetEncoding(932).GetBytes(("E28" & vbNullChar).PadRight(8, ChrW(0)))
                ' E29 is at column 47, the last of the middle E block.
                kj_errmsg_item_info_se.Item(568, 47).Item_no = Encoding.GetEncoding(932).GetBytes(("E29" & vbNullChar).PadRight(8, ChrW(0)))
                ' E41 starts at 39 + 9 = 48, and E49 ends at 56.
                kj_errmsg_item_info_se.Item(568, 48).Item_no = Encoding.GetEncoding(932).GetBytes(("E41" & vbNullChar).PadRight(8, ChrW(0)))
                ' For E41 to E49 the column is the field number plus 7, so E42 gives 42 + 7 = 49.
                kj_errmsg_item_info_se.Item(568, 49).Item_no = Encoding.GetEncoding(932).GetBytes(("E42" & vbNullChar).PadRight(8, ChrW(0)))
                ' E43 is at column 43 + 7 = 50.
                kj_errmsg_item_info_se.Item(568, 50).Item_no = Encoding.GetEncoding(932).GetBytes(("E43" & vbNullChar).PadRight(8, ChrW(0)))
                ' E44 is at column 51.
                kj_errmsg_item_info_se.Item(568, 51).Item_no = Encoding.GetEncoding(932).GetBytes(("E44" & vbNullChar).PadRight(8, ChrW(0)))
                ' E45 is at column 52.
                kj_errmsg_item_info_se.Item(568, 52).Item_no = Encoding.GetEncoding(932).GetBytes(("E45" & vbNullChar).PadRight(8, ChrW(0)))
                ' E46 is at column 53.
                kj_errmsg_item_info_se.Item(568, 53).Item_no = Encoding.GetEncoding(932).GetBytes(("E46" & vbNullChar).PadRight(8, ChrW(0)))
                ' E47 is at column 54.
                kj_errmsg_item_info_se.Item(568, 54).Item_no = Encoding.GetEncoding(932).GetBytes(("E47" & vbNullChar).PadRight(8, ChrW(0)))
                ' E48 is at column 55.
                kj_errmsg_item_info_se.Item(568, 55).Item_no = Encoding.GetEncoding(932).GetBytes(("E48" & vbNullChar).PadRight(8, ChrW(0)))
                ' E49 is at column 56. The E group holds 27 labels in columns 30 to 56.
                kj_errmsg_item_info_se.Item(568, 56).Item_no = Encoding.GetEncoding(932).GetBytes(("E49" & vbNullChar).PadRight(8, ChrW(0)))
                ' C01 starts at 30 + 27 = 57, right after the last E label.
                kj_errmsg_item_info_se.Item(568, 57).Item_no = Encoding.GetEncoding(932).GetBytes(("C01" & vbNullChar).PadRight(8, ChrW(0)))
                ' For C01 to C09 the column is 56 plus the field number, so C02 gives 56 + 2 = 58.
                kj_errmsg_item_info_se.Item(568, 58).Item_no = Encoding.GetEncoding(932).GetBytes(("C02" & vbNullChar).PadRight(8, ChrW(0)))
                ' C03 is at column 56 + 3 = 59.
                kj_errmsg_item_info_se.Item(568, 59).Item_no = Encoding.GetEncoding(932).GetBytes(("C03" & vbNullChar).PadRight(8, ChrW(0)))
                ' C04 is at column 60.
                kj_errmsg_item_info_se.Item(568, 60).Item_no = Encoding.GetEncoding(932).GetBytes(("C04" & vbNullChar).PadRight(8, ChrW(0)))
                ' C05 is at column 61.
                kj_errmsg_item_info_se.Item(568, 61).Item_no = Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, ChrW(0)))
                ' C06 is at column 62.
                kj_errmsg_item_info_se.Item(568, 62).Item_no = Encoding.GetEncoding(932).GetBytes(("C06" & vbNullChar).PadRight(8, ChrW(0)))
                ' C07 is at column 63.
                kj_errmsg_item_info_se.Item(568, 63).Item_no = Encoding.GetEncoding(932).GetBytes(("C07" & vbNullChar).PadRight(8, ChrW(0)))
                ' C08 is at column 64.
                kj_errmsg_item_info_se.Item(568, 64).Item_no = Encoding.GetEncoding(932).GetBytes(("C08" & vbNullChar).PadRight(8, ChrW(0)))
                ' C09 at column 65 ends the first C block of nine, the same size as the E blocks.
                kj_errmsg_item_info_se.Item(568, 65).Item_no = Encoding.GetEncoding(932).GetBytes(("C09" & vbNullChar).PadRight(8, ChrW(0)))
                ' C21 starts at 57 + 9 = 66.
                kj_errmsg_item_info_se.Item(568, 66).Item_no = Encoding.GetEncoding(932).GetBytes(("C21" & vbNullChar).PadRight(8, ChrW(0)))
                ' For C21 to C29 the column is the field number plus 45, so C22 gives 22 + 45 =
                ' 67.
                kj_errmsg_item_info_se.Item(568, 67).Item_no = Encoding.GetEncoding(932).GetBytes(("C22" & vbNullChar).PadRight(8, ChrW(0)))
                ' C23 is at column 23 + 45 = 68.
                kj_errmsg_item_info_se.Item(568, 68).Item_no = Encoding.GetEncoding(932).GetBytes(("C23" & vbNullChar).PadRight(8, ChrW(0)))
                ' C24 is at column 69.
                kj_errmsg_item_info_se.Item(568, 69).Item_no = Encoding.GetEncoding(932).GetBytes(("C24" & vbNullChar).PadRight(8, ChrW(0)))
                ' C25 is at column 70.
                kj_errmsg_item_info_se.Item(568, 70).Item_no = Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, ChrW(0)))
                ' C26 is at column 71.
                kj_errmsg_item_info_se.Item(568, 71).Item_no = Encoding.GetEncoding(932).GetBytes(("C26" & vbNullChar).PadRight(8, ChrW(0)))
                ' C27 is at column 72.
                kj_errmsg_item_info_se.Item(568, 72).Item_no = Encoding.GetEncoding(932).GetBytes(("C27" & vbNullChar).PadRight(8, ChrW(0)))
                ' C28 is at column 73.
                kj_errmsg_item_info_se.Item(568, 73).Item_no = Encoding.GetEncoding(932).GetBytes(("C28" & vbNullChar).PadRight(8, ChrW(0)))
                ' C29 is at column 74.
                kj_errmsg_item_info_se.Item(568, 74).Item_no = Encoding.GetEncoding(932).GetBytes(("C29" & vbNullChar).PadRight(8, ChrW(0)))
                ' C41 starts at 66 + 9 = 75, and C49 ends at 83, the last column of row 568.
                kj_errmsg_item_info_se.Item(568, 75).Item_no = Encoding.GetEncoding(932).GetBytes(("C41" & vbNullChar).PadRight(8, ChrW(0)))
                ' For C41 to C49 the column is the field number plus 34, so C42 gives 42 + 34 =
                ' 76.
                kj_errmsg_item_info_se.Item(568, 76).Item_no = Encoding.GetEncoding(932).GetBytes(("C42" & vbNullChar).PadRight(8, ChrW(0)))
                ' C43 is at column 43 + 34 = 77.
                kj_errmsg_item_info_se.Item(568, 77).Item_no = Encoding.GetEncoding(932).GetBytes(("C43" & vbNullChar).PadRight(8, ChrW(0)))
                ' C44 is at column 78.
                kj_errmsg_item_info_se.Item(568, 78).Item_no = Encoding.GetEncoding(932).GetBytes(("C44" & vbNullChar).PadRight(8, ChrW(0)))
                ' C45 is at column 79.
                kj_errmsg_item_info_se.Item(568, 79).Item_no = Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, ChrW(0)))
                ' C46 is at column 80.
                kj_errmsg_item_info_se.Item(568, 80).Item_no = Encoding.GetEncoding(932).GetBytes(("C46" & vbNullChar).PadRight(8, ChrW(0)))
                ' C47 is at column 81.
                kj_errmsg_item_info_se.Item(568, 81).Item_no = Encoding.GetEncoding(932).GetBytes(("C47" & vbNullChar).PadRight(8, ChrW(0)))
                ' C48 is at column 82.
                kj_errmsg_item_info_se.Item(568, 82).Item_no = Encoding.GetEncoding(932).GetBytes(("C48" & vbNullChar).PadRight(8, ChrW(0)))
                ' As a check of the formula, 49 + 34 = 83. The 84 labels in columns 0 to 83 match
                ' the 84 operands one for one.
                kj_errmsg_item_info_se.Item(568, 83).Item_no = Encoding.GetEncoding(932).GetBytes(("C49" & vbNullChar).PadRight(8, ChrW(0)))
                ' The flag goes to row 568, the same row as the labels for err_no_240.
                kj_errmsg_info_se.Err_Renamed(568).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ' The function keeps going, so the next sections are checked and can add their own
                ' errors.
                SE_chkSetaiSixth = False
            End If
        End With
        '-----------------------------------------------------------------------------------
        '総報酬額による保険者単位ごとの分離対象被保険者数
        '-----------------------------------------------------------------------------------
        If (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).SETAI_REC_NO))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_02))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_03))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_04))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_05))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_06))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_07))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_07))) Then
            ' This section is outside the With block and reads kj_se_private_rec(0) to (12) by
            ' fixed index. If that array holds fewer than 13 elements, the index error jumps to
            ' the handler while the condition is being evaluated. err_no_000 is then raised
            ' instead of err_no_241, and the last section is never checked.
            datacheck_se_errors.err_no_241 = "1"
            ' A label "Dnn-k" names field nn of kj_se_private_rec(k), and SETAI_REC_NO is reported
            ' under D01. Labels are grouped by field, then by record. The column is field position
            ' times 13 plus the record index, so D03-5 is 2 × 13 + 5 = 31.
            kj_errmsg_item_info_se.Item(569, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-1 at column 1 names kj_se_private_rec(1).SETAI_REC_NO. "D01-1" and a NUL are 6
            ' characters, so two NULs of padding bring it to 8 bytes.
            kj_errmsg_item_info_se.Item(569, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-2 is at column 2, for kj_se_private_rec(2).SETAI_REC_NO. In this row the column
            ' equals (field number − 1) × 13 + record index, since D01 to D07 are consecutive.
            kj_errmsg_item_info_se.Item(569, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-3 is at column 3, for kj_se_private_rec(3).
            kj_errmsg_item_info_se.Item(569, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-4 is at column 4, for kj_se_private_rec(4).
            kj_errmsg_item_info_se.Item(569, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-5 is at column 5, for kj_se_private_rec(5).
            kj_errmsg_item_info_se.Item(569, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-6 is at column 6, for kj_se_private_rec(6).
            kj_errmsg_item_info_se.Item(569, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-7 is at column 7, for kj_se_private_rec(7).
            kj_errmsg_item_info_se.Item(569, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-8 is at column 8, for kj_se_private_rec(8).
            kj_errmsg_item_info_se.Item(569, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-9 is at column 9, the last single-digit record index, so this label still gets
            ' two NULs of padding.
            kj_errmsg_item_info_se.Item(569, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' "D01-10" plus one NUL is 7 characters, the longest label here. Padding still gives
            ' exactly 8 bytes.
            kj_errmsg_item_info_se.Item(569, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-11 is at column 11. The label ends in two zero bytes, the appended NUL and one
            ' NUL of padding.
            kj_errmsg_item_info_se.Item(569, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D01-12 at column 12 closes the D01 block. Record index 12 is the highest index the
            ' condition reads, which gives each block 13 columns.
            kj_errmsg_item_info_se.Item(569, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("D01-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' The D02 block starts at column 13, one full set of 13 records after D01.
            kj_errmsg_item_info_se.Item(569, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-1 is at (2 − 1) × 13 + 1 = 14, for kj_se_private_rec(1).D_02.
            kj_errmsg_item_info_se.Item(569, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-2 is at 13 + 2 = 15, for kj_se_private_rec(2).D_02.
            kj_errmsg_item_info_se.Item(569, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-3 is at column 16.
            kj_errmsg_item_info_se.Item(569, 16).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-4 is at column 17.
            kj_errmsg_item_info_se.Item(569, 17).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-5 is at column 18.
            kj_errmsg_item_info_se.Item(569, 18).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-6 is at column 19.
            kj_errmsg_item_info_se.Item(569, 19).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-7 is at column 20.
            kj_errmsg_item_info_se.Item(569, 20).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-8 is at column 21.
            kj_errmsg_item_info_se.Item(569, 21).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-9 is at column 22.
            kj_errmsg_item_info_se.Item(569, 22).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-10 is at 13 + 10 = 23. Its 7 characters with the NUL need only one pad NUL.
            kj_errmsg_item_info_se.Item(569, 23).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-11 is at column 24.
            kj_errmsg_item_info_se.Item(569, 24).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D02-12 is at column 25, the end of the D02 block.
            kj_errmsg_item_info_se.Item(569, 25).Item_no = Encoding.GetEncoding(932).GetBytes(("D02-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' The D03 block starts at (3 − 1) × 13 = 26 with kj_se_private_rec(0).D_03.
            kj_errmsg_item_info_se.Item(569, 26).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-1 is at 26 + 1 = 27.
            kj_errmsg_item_info_se.Item(569, 27).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-2 is at column 28.
            kj_errmsg_item_info_se.Item(569, 28).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-3 is at column 29.
            kj_errmsg_item_info_se.Item(569, 29).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-4 is at column 30.
            kj_errmsg_item_info_se.Item(569, 30).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-5 is at column 31, for kj_se_private_rec(5).D_03.
            kj_errmsg_item_info_se.Item(569, 31).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-6 is at column 32.
            kj_errmsg_item_info_se.Item(569, 32).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-7 is at column 33.
            kj_errmsg_item_info_se.Item(569, 33).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-8 is at column 34.
            kj_errmsg_item_info_se.Item(569, 34).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-9 is at column 35.
            kj_errmsg_item_info_se.Item(569, 35).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-10 is at column 36.
            kj_errmsg_item_info_se.Item(569, 36).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-11 is at column 37.
            kj_errmsg_item_info_se.Item(569, 37).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D03-12 is at column 38, the end of the D03 block.
            kj_errmsg_item_info_se.Item(569, 38).Item_no = Encoding.GetEncoding(932).GetBytes(("D03-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' The D04 block starts at (4 − 1) × 13 = 39 with kj_se_private_rec(0).D_04.
            kj_errmsg_item_info_se.Item(569, 39).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-1 is at 39 + 1 = 40.
            kj_errmsg_item_info_se.Item(569, 40).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-2 is at column 41.
            kj_errmsg_item_info_se.Item(569, 41).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-3 is at column 42.
            kj_errmsg_item_info_se.Item(569, 42).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-4 is at column 43.
            kj_errmsg_item_info_se.Item(569, 43).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-5 is at column 44.
            kj_errmsg_item_info_se.Item(569, 44).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-6 is at column 45.
            kj_errmsg_item_info_se.Item(569, 45).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-7 is at column 46.
            kj_errmsg_item_info_se.Item(569, 46).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-8 is at column 47.
            kj_errmsg_item_info_se.Item(569, 47).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-9 is at column 48.
            kj_errmsg_item_info_se.Item(569, 48).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-10 is at column 49.
            kj_errmsg_item_info_se.Item(569, 49).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-11 is at column 50.
            kj_errmsg_item_info_se.Item(569, 50).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D04-12 is at column 51, the end of the D04 block.
            kj_errmsg_item_info_se.Item(569, 51).Item_no = Encoding.GetEncoding(932).GetBytes(("D04-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' The D05 block starts at (5 − 1) × 13 = 52 with kj_se_private_rec(0).D_05.
            kj_errmsg_item_info_se.Item(569, 52).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-1 is at 52 + 1 = 53.
            kj_errmsg_item_info_se.Item(569, 53).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-2 is at column 54.
            kj_errmsg_item_info_se.Item(569, 54).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-3 is at column 55.
            kj_errmsg_item_info_se.Item(569, 55).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-4 is at column 56.
            kj_errmsg_item_info_se.Item(569, 56).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-5 is at column 57.
            kj_errmsg_item_info_se.Item(569, 57).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-6 is at column 58.
            kj_errmsg_item_info_se.Item(569, 58).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-7 is at column 59.
            kj_errmsg_item_info_se.Item(569, 59).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-8 is at column 60.
            kj_errmsg_item_info_se.Item(569, 60).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-9 is at column 61.
            kj_errmsg_item_info_se.Item(569, 61).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-10 is at column 62.
            kj_errmsg_item_info_se.Item(569, 62).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-11 is at column 63.
            kj_errmsg_item_info_se.Item(569, 63).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D05-12 is at column 64, the end of the D05 block.
            kj_errmsg_item_info_se.Item(569, 64).Item_no = Encoding.GetEncoding(932).GetBytes(("D05-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' The D06 block starts at (6 − 1) × 13 = 65 with kj_se_private_rec(0).D_06.
            kj_errmsg_item_info_se.Item(569, 65).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-1 is at 65 + 1 = 66.
            kj_errmsg_item_info_se.Item(569, 66).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-2 is at column 67.
            kj_errmsg_item_info_se.Item(569, 67).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-3 is at column 68.
            kj_errmsg_item_info_se.Item(569, 68).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-4 is at column 69.
            kj_errmsg_item_info_se.Item(569, 69).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-5 is at column 70.
            kj_errmsg_item_info_se.Item(569, 70).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-6 is at column 71.
            kj_errmsg_item_info_se.Item(569, 71).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-7 is at column 72.
            kj_errmsg_item_info_se.Item(569, 72).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-8 is at column 73.
            kj_errmsg_item_info_se.Item(569, 73).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-9 is at column 74.
            kj_errmsg_item_info_se.Item(569, 74).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-10 is at column 75.
            kj_errmsg_item_info_se.Item(569, 75).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-11 is at column 76.
            kj_errmsg_item_info_se.Item(569, 76).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D06-12 is at column 77, the end of the D06 block.
            kj_errmsg_item_info_se.Item(569, 77).Item_no = Encoding.GetEncoding(932).GetBytes(("D06-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' The D07 block starts at (7 − 1) × 13 = 78 with kj_se_private_rec(0).D_07.
            kj_errmsg_item_info_se.Item(569, 78).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-1 is at 78 + 1 = 79.
            kj_errmsg_item_info_se.Item(569, 79).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-2 is at column 80.
            kj_errmsg_item_info_se.Item(569, 80).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-3 is at column 81.
            kj_errmsg_item_info_se.Item(569, 81).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-4 is at column 82.
            kj_errmsg_item_info_se.Item(569, 82).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-5 is at column 83.
            kj_errmsg_item_info_se.Item(569, 83).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-6 is at column 84.
            kj_errmsg_item_info_se.Item(569, 84).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-7 is at column 85.
            kj_errmsg_item_info_se.Item(569, 85).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-8 is at column 86.
            kj_errmsg_item_info_se.Item(569, 86).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-9 is at column 87.
            kj_errmsg_item_info_se.Item(569, 87).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-10 is at column 88.
            kj_errmsg_item_info_se.Item(569, 88).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-11 is at 78 + 11 = 89, one column before the final D07-12.
            kj_errmsg_item_info_se.Item(569, 89).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D07-12 is at column 6 × 13 + 12 = 90. Row 569 needs at least 91 label slots, the
            ' most of the four rows.
            kj_errmsg_item_info_se.Item(569, 90).Item_no = Encoding.GetEncoding(932).GetBytes(("D07-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' Two bytes, "1" and a NUL, go to row 569, pairing with err_no_241.
            kj_errmsg_info_se.Err_Renamed(569).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            ' Processing continues to the last section, so its flag can be set as well.
            SE_chkSetaiSixth = False
        End If
        '-----------------------------------------------------------------------------------
        '所得別分離対象被保険者数の計
        '-----------------------------------------------------------------------------------
        If (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_08))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_12))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_13))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_15))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_16))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(0).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(1).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(2).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(3).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(4).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(5).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(6).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(7).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(8).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(9).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(10).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(11).D_17))) Or
                (Not kj_ChkPeriod(Trim(kj_se_private_rec(12).D_17))) Then
            ' The last section checks D_08, D_12, D_13, D_15, D_16 and D_17 for each of the 13
            ' records, 78 fields in all. Like the previous section, it reads kj_se_private_rec by
            ' fixed index 0 to 12 outside the With block.
            datacheck_se_errors.err_no_242 = "1"
            ' Same layout as row 569, with the blocks running D08, D12, D13, D15, D16, D17 and 13
            ' records each. The column is block position times 13 plus the record index, so D15-4
            ' is 3 × 13 + 4 = 43.
            kj_errmsg_item_info_se.Item(570, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-1 at column 1 names kj_se_private_rec(1).D_08. Here the block position comes
            ' from the order of the condition, not from the field number: D08 is block 0, D12
            ' block 1, D13 block 2, D15 block 3, D16 block 4 and D17 block 5.
            kj_errmsg_item_info_se.Item(570, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-2 is at column 2, for kj_se_private_rec(2).D_08.
            kj_errmsg_item_info_se.Item(570, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-3 is at column 3.
            kj_errmsg_item_info_se.Item(570, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-4 is at column 4.
            kj_errmsg_item_info_se.Item(570, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-5 is at column 5.
            kj_errmsg_item_info_se.Item(570, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-6 is at column 6.
            kj_errmsg_item_info_se.Item(570, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-7 is at column 7.
            kj_errmsg_item_info_se.Item(570, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-8 is at column 8.
            kj_errmsg_item_info_se.Item(570, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-9 is at column 9. "D08-9" and a NUL are 6 characters, so two pad NULs make 8
            ' bytes.
            kj_errmsg_item_info_se.Item(570, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-10 is at column 10. From here on the labels are 7 characters with the NUL and
            ' take one pad NUL.
            kj_errmsg_item_info_se.Item(570, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-11 is at column 11.
            kj_errmsg_item_info_se.Item(570, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D08-12 is at column 12, which closes block 0 of this row.
            kj_errmsg_item_info_se.Item(570, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("D08-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12 follows D08 directly at column 13. The missing field numbers leave no empty
            ' columns.
            kj_errmsg_item_info_se.Item(570, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-1 is at 1 × 13 + 1 = 14, for kj_se_private_rec(1).D_12. Using the field number
            ' 12 in the formula would give a wrong column.
            kj_errmsg_item_info_se.Item(570, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-2 is at column 15.
            kj_errmsg_item_info_se.Item(570, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-3 is at column 16.
            kj_errmsg_item_info_se.Item(570, 16).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-4 is at column 17.
            kj_errmsg_item_info_se.Item(570, 17).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-5 is at column 18.
            kj_errmsg_item_info_se.Item(570, 18).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-6 is at column 19.
            kj_errmsg_item_info_se.Item(570, 19).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-7 is at column 20.
            kj_errmsg_item_info_se.Item(570, 20).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-8 is at column 21.
            kj_errmsg_item_info_se.Item(570, 21).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-9 is at column 22.
            kj_errmsg_item_info_se.Item(570, 22).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-10 is at column 23.
            kj_errmsg_item_info_se.Item(570, 23).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-11 is at column 24.
            kj_errmsg_item_info_se.Item(570, 24).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D12-12 is at column 25, the end of block 1.
            kj_errmsg_item_info_se.Item(570, 25).Item_no = Encoding.GetEncoding(932).GetBytes(("D12-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13 is block 2, so it starts at 2 × 13 = 26 with kj_se_private_rec(0).D_13.
            kj_errmsg_item_info_se.Item(570, 26).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-1 is at 26 + 1 = 27.
            kj_errmsg_item_info_se.Item(570, 27).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-2 is at column 28.
            kj_errmsg_item_info_se.Item(570, 28).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-3 is at column 29.
            kj_errmsg_item_info_se.Item(570, 29).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-4 is at column 30.
            kj_errmsg_item_info_se.Item(570, 30).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-5 is at column 31.
            kj_errmsg_item_info_se.Item(570, 31).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-6 is at column 32.
            kj_errmsg_item_info_se.Item(570, 32).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-7 is at column 33.
            kj_errmsg_item_info_se.Item(570, 33).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-8 is at column 34.
            kj_errmsg_item_info_se.Item(570, 34).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-9 is at column 35.
            kj_errmsg_item_info_se.Item(570, 35).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-10 is at column 36.
            kj_errmsg_item_info_se.Item(570, 36).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-11 is at column 37.
            kj_errmsg_item_info_se.Item(570, 37).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D13-12 is at column 38, the end of block 2.
            kj_errmsg_item_info_se.Item(570, 38).Item_no = Encoding.GetEncoding(932).GetBytes(("D13-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15 is block 3, so it starts at 3 × 13 = 39. D_14 is not checked, so no block lies
            ' between D13 and D15.
            kj_errmsg_item_info_se.Item(570, 39).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-1 is at 39 + 1 = 40.
            kj_errmsg_item_info_se.Item(570, 40).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-2 is at column 41.
            kj_errmsg_item_info_se.Item(570, 41).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-3 is at column 42.
            kj_errmsg_item_info_se.Item(570, 42).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-4 is at column 43, the worked example given above the D08 labels.
            kj_errmsg_item_info_se.Item(570, 43).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-5 is at column 44.
            kj_errmsg_item_info_se.Item(570, 44).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-6 is at column 45.
            kj_errmsg_item_info_se.Item(570, 45).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-7 is at column 46.
            kj_errmsg_item_info_se.Item(570, 46).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-8 is at column 47.
            kj_errmsg_item_info_se.Item(570, 47).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-9 is at column 48.
            kj_errmsg_item_info_se.Item(570, 48).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-10 is at column 49.
            kj_errmsg_item_info_se.Item(570, 49).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-11 is at column 50.
            kj_errmsg_item_info_se.Item(570, 50).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D15-12 is at column 51, the end of block 3.
            kj_errmsg_item_info_se.Item(570, 51).Item_no = Encoding.GetEncoding(932).GetBytes(("D15-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16 is block 4, so it starts at 4 × 13 = 52 with kj_se_private_rec(0).D_16.
            kj_errmsg_item_info_se.Item(570, 52).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-1 is at 52 + 1 = 53.
            kj_errmsg_item_info_se.Item(570, 53).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-2 is at column 54.
            kj_errmsg_item_info_se.Item(570, 54).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-3 is at column 55.
            kj_errmsg_item_info_se.Item(570, 55).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-4 is at column 56.
            kj_errmsg_item_info_se.Item(570, 56).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-5 is at column 57.
            kj_errmsg_item_info_se.Item(570, 57).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-6 is at column 58.
            kj_errmsg_item_info_se.Item(570, 58).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-7 is at column 59.
            kj_errmsg_item_info_se.Item(570, 59).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-8 is at column 60.
            kj_errmsg_item_info_se.Item(570, 60).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-9 is at column 61.
            kj_errmsg_item_info_se.Item(570, 61).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-10 is at column 62.
            kj_errmsg_item_info_se.Item(570, 62).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-11 is at column 63.
            kj_errmsg_item_info_se.Item(570, 63).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D16-12 is at column 64, the end of block 4.
            kj_errmsg_item_info_se.Item(570, 64).Item_no = Encoding.GetEncoding(932).GetBytes(("D16-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17 is block 5, so it starts at 5 × 13 = 65 with kj_se_private_rec(0).D_17.
            kj_errmsg_item_info_se.Item(570, 65).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-0" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-1 is at 65 + 1 = 66.
            kj_errmsg_item_info_se.Item(570, 66).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-1" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-2 is at column 67.
            kj_errmsg_item_info_se.Item(570, 67).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-2" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-3 is at column 68.
            kj_errmsg_item_info_se.Item(570, 68).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-3" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-4 is at column 69.
            kj_errmsg_item_info_se.Item(570, 69).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-4" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-5 is at column 70.
            kj_errmsg_item_info_se.Item(570, 70).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-5" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-6 is at column 71.
            kj_errmsg_item_info_se.Item(570, 71).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-6" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-7 is at column 72.
            kj_errmsg_item_info_se.Item(570, 72).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-7" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-8 is at column 73.
            kj_errmsg_item_info_se.Item(570, 73).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-8" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-9 is at column 74.
            kj_errmsg_item_info_se.Item(570, 74).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-9" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-10 is at column 75.
            kj_errmsg_item_info_se.Item(570, 75).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-10" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-11 is at column 76. With D17-12 the row holds 78 labels, 6 blocks of 13, one for
            ' each operand.
            kj_errmsg_item_info_se.Item(570, 76).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-11" & vbNullChar).PadRight(8, ChrW(0)))
            ' D17-12 is at column 5 × 13 + 12 = 77, the last column of row 570.
            kj_errmsg_item_info_se.Item(570, 77).Item_no = Encoding.GetEncoding(932).GetBytes(("D17-12" & vbNullChar).PadRight(8, ChrW(0)))
            ' Two bytes, "1" and a NUL, go to row 570, pairing with err_no_242.
            kj_errmsg_info_se.Err_Renamed(570).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            ' The result is set to False before Exit Function, because leaving here skips the
            ' handler, which is the only other place that sets False for this section's path.
            SE_chkSetaiSixth = False
            ' This is the last section, so leaving here ends the check the same way as falling
            ' through, with False kept.
            Exit Function
        End If
        '
        Exit Function
        '
        ' ---------------------------------------------------------------------------------
'-- ERROR-HANDLER ---------------------------------------------------------------------------
GLF_ERR_HANDLER:
        ' Any runtime error after the On Error statement lands here, including a failure inside
        ' kj_ChkPeriod or the encoding calls. Flags and labels written before the error stay as
        ' they are, and a section may hold only part of its labels. Sections not yet reached are
        ' not checked, so their flags stay unset even if their data would fail. Row 0 is the slot
        ' for this general error.
        datacheck_se_errors.err_no_000 = "1"
        ' The flag for the general error goes to row 0 as "1" and a NUL, alongside err_no_000.
        kj_errmsg_info_se.Err_Renamed(0).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
        ' A runtime error always gives False, even if every section checked so far had passed.
        SE_chkSetaiSixth = False
    End Function

End Module

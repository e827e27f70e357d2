' Builds the SQL that lists a company's live customers outside the sales conditions, and handles
' entry of the sales From/To condition fields. The query outer-joins the customer master to a
' per-customer sales aggregate and keeps only customers with no aggregate row; extra WHERE and
' HAVING text comes from Fnc売上_Where and Fnc売上_Having. The field handlers share form-level state.
' gblnChk_Cancel carries one field's error state into the next LostFocus, and gblnERR_On is raised
' when a value is defaulted or rejected. gblnFromTo is set by Enter in a From field's KeyDown, and
' the following LostFocus uses it to copy From into To. Defaults, copy flags and positions come
' from the gudt項目Data entry of each item, and range errors are shown through CntFP using message
' 16,16.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Declares
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Extensibility


Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assembles the statement purely by concatenation in a fixed order. strMAIN ends with "FROM
    ''' KMF A ,", so the parenthesised subquery in strMAIN2 must follow, then the WHERE text, GROUP
    ''' BY, HAVING, and finally strFROM, which closes the subquery as Z. Reordering any piece breaks
    ''' the SQL. The company code gintIni会社 is inlined as a literal.
    ''' </summary>
    Function Fnc売上_MakeSQL_Not() As String

        Dim strSQL As String
        Dim strFROM As String
        Dim strWHERE As String
        Dim strGROUP_BY As String
        Dim strMAIN As String
        Dim strHAVING As String
        Dim strMAIN2 As String


        Fnc売上_MakeSQL_Not = ""

        ' Only rows without a Z match survive the filter in strFROM, so the Z columns are null
        ' here and NVL turns URKEIS and KSUU into 0.
        strMAIN = _
            " SELECT " & _
            "NVL(A.CD , 0 ) CD " & _
            ", NVL(Z.ZURKEIS, 0) AS URKEIS " & _
            ", NVL(Z.ZKSUU, 0) AS KSUU " & _
            "FROM KMF A ,"
        strFROM = ""
        strMAIN2 = ""
        strWHERE = ""

        ' Grouping on the customer code gives Z at most one row per customer, so the outer join
        ' cannot duplicate customers.
        strGROUP_BY = " GROUP BY KYAKU "
        strHAVING = ""

        strMAIN2 = strMAIN2 & "( SELECT "
        ' Constant 1 marks customers present in Z; unmatched customers get a null FLAG after the
        ' outer join, which NVL turns into 0.
        strMAIN2 = strMAIN2 & "  1 AS FLAG "
        strMAIN2 = strMAIN2 & " ,NVL(Y.KYAKU , 0 )  AS ZCD "
        strMAIN2 = strMAIN2 & " ,SUM(NVL(Y.URKEIS , 0 )) AS ZURKEIS "
        ' Counts distinct receipts among rows with KUBN = 1: DECODE yields null for other KUBN
        ' values and COUNT skips nulls. Each receipt is packed as TENPO*10^20 + S_DATE*10^12 +
        ' REGNO*10^8 + DENP, e.g. TENPO 3, S_DATE 5, REGNO 2, DENP 7 gives 300000005000200000007.
        ' Keys stay distinct only while DENP < 10^8, REGNO < 10^4 and S_DATE < 10^8.
        strMAIN2 = strMAIN2 & " ,NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 +  " & _
                                                                " Y.S_DATE * 1000000000000 +   " & _
                                                                " Y.REGNO * 100000000 + Y.DENP)))),0) AS ZKSUU "
        strMAIN2 = strMAIN2 & "FROM ( "
        ' Inner row source: KMF outer-joined to URTZM with (+) on the URTZM side, so a customer
        ' with no sales still yields one row with null sales columns.
        strMAIN2 = strMAIN2 & "		SELECT "
        strMAIN2 = strMAIN2 & "		    KMF.CD AS KYAKU, "
        strMAIN2 = strMAIN2 & "		    URTZM.URKEI, "
        strMAIN2 = strMAIN2 & "		    KMF.KAISYA, "
        ' NVL gives those sales-less rows DELDATE 0, so they pass the Y.DELDATE = 0 filter below.
        strMAIN2 = strMAIN2 & "		    NVL(URTZM.DELDATE, 0) AS DELDATE, "
        strMAIN2 = strMAIN2 & "		    URTZM.S_DATE, "
        strMAIN2 = strMAIN2 & "		    URTZM.TENPO, "
        strMAIN2 = strMAIN2 & "		    URTZM.BUMON, "
        strMAIN2 = strMAIN2 & "		    URTZM.HINBAN, "
        strMAIN2 = strMAIN2 & "		    NVL(URTZM.URKEIS, 0) AS URKEIS, "
        strMAIN2 = strMAIN2 & "		    URTZM.KUBN, "
        strMAIN2 = strMAIN2 & "		    URTZM.REGNO, "
        strMAIN2 = strMAIN2 & "		    URTZM.DENP "
        strMAIN2 = strMAIN2 & "		   ,URTZM.UKIN "
        strMAIN2 = strMAIN2 & "		   ,URTZM.UKINS "
        strMAIN2 = strMAIN2 & "		   ,URTZM.JAN "
        strMAIN2 = strMAIN2 & "		FROM "
        strMAIN2 = strMAIN2 & "		    KMF, "
        strMAIN2 = strMAIN2 & "		    URTZM "
        strMAIN2 = strMAIN2 & "		WHERE "
        strMAIN2 = strMAIN2 & "		    KMF.KAISYA= " & gintIni会社 & " AND "
        strMAIN2 = strMAIN2 & "		    URTZM.KAISYA(+) = KMF.KAISYA AND "
        strMAIN2 = strMAIN2 & "		    URTZM.KYAKU(+) = KMF.CD "
        strMAIN2 = strMAIN2 & ") Y "
        strMAIN2 = strMAIN2 & "WHERE Y.KAISYA=" & gintIni会社
        strMAIN2 = strMAIN2 & "  AND Y.DELDATE =  0 "
        ' Excludes customer codes of 0 and below; the WHERE text from Fnc売上_Where is appended
        ' directly after this condition.
        strMAIN2 = strMAIN2 & "  AND Y.KYAKU > 0 "

        ' Both fragments are fetched now but placed only at the final concatenation: WHERE text
        ' before GROUP BY, HAVING text after it.
        strWHERE = Fnc売上_Where()
        strHAVING = Fnc売上_Having()

        ' Closes the subquery opened in strMAIN2 as Z; despite its name, strFROM holds the outer
        ' WHERE clause.
        strFROM = strFROM & " ) Z "
        strFROM = strFROM & " WHERE A.KAISYA = " & gintIni会社
        strFROM = strFROM & "   AND A.DELDATE = 0 "
        ' Every live customer of the company is kept by the (+) join, and the FLAG test then keeps
        ' only those with no row in Z, that is, customers the subquery's WHERE and HAVING did not
        ' select.
        strFROM = strFROM & "   AND A.CD  = Z.ZCD(+) "
        strFROM = strFROM & "   AND NVL(Z.FLAG , 0 ) = 0 "

        ' Appends one fragment per SubHoyu value, in enum order, always passing True, after the
        ' outer conditions.
        For Each idx As SubHoyu In [Enum].GetValues(GetType(SubHoyu))
            strFROM = strFROM & getSqlExistsHoyu(idx, True)
        Next

        strSQL = strMAIN & _
                 strMAIN2 & _
                 strWHERE & _
                 strGROUP_BY & _
                 strHAVING & _
                 strFROM

        Fnc売上_MakeSQL_Not = strSQL

    End Function

    ''' <summary>
    ''' Shows the checked tax radio button in red and the unchecked one in black; rbntaxi does the
    ''' same for rbnTaxI.
    ''' </summary>
    Private Sub rbntaxo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbnTaxO.CheckedChanged

        If rbnTaxO.Checked = True Then
            rbnTaxO.ForeColor = Color.Red
        Else
            rbnTaxO.ForeColor = Color.Black
        End If

    End Sub

    Private Sub rbntaxi_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbnTaxI.CheckedChanged

        If rbnTaxI.Checked = True Then
            rbnTaxI.ForeColor = Color.Red
        Else
            rbnTaxI.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' LostFocus pattern shared by the range fields: reset gblnERR_On and record the active
    ''' control. Skip all checks if the previous field left gblnChk_Cancel set or this field reports
    ''' NnsErrValue; otherwise default an empty field and reformat it. The last line passes this
    ''' field's error state to the next handler.
    ''' </summary>
    Private Sub txt売上単価F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上単価F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上単価F.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上単価F.Text = Nothing Then
                ' An empty field takes the From default of entry 35, and gblnERR_On is raised
                ' whenever the default is used.
                txt売上単価F.Text = Format(gudt項目Data(35).mlngInitFrom, "#,##0")
                gblnERR_On = True
            End If

            ' Option Strict Off converts the text implicitly; #,##0 turns 1234 into 1,234, and the
            ' To handler later converts that text back with CInt.
            intValue = txt売上単価F.Text
            txt売上単価F.Text = Format(intValue, "#,##0")
        End If

        ' Clears any pending From-to-To copy so it cannot carry over into a later field.
        gblnFromTo = False
        gblnChk_Cancel = txt売上単価F.NnsErrValue

    End Sub

    ''' <summary>
    ''' Same pattern as the From field, then a range check: if From exceeds To, message 16,16 is
    ''' shown and focus returns to this field.
    ''' </summary>
    Private Sub txt売上単価T_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上単価T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上単価T.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上単価T.Text = Nothing Then
                txt売上単価T.Text = Format(gudt項目Data(35).mlngInitTo, "#,##0")
                txt売上単価T.Focus()
                gblnERR_On = True
            End If

            intValue = txt売上単価T.Text
            txt売上単価T.Text = Format(intValue, "#,##0")

            ' Both texts are converted back from their #,##0 form, e.g. From 1,500 and To 900
            ' gives 1500 > 900 and raises the message.
            If CInt(txt売上単価F.Text) > CInt(txt売上単価T.Text) Then
                With gobjCommDB
                    ' The message text is replaced only when the lookup succeeds; otherwise CntFP
                    ' shows whatever mcntFPstrMsg already holds.
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt売上単価T.Focus()
                    gblnERR_On = True
                End With
            End If
        End If

        gblnChk_Cancel = txt売上単価T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Loads company and code into the shared gobjHINBAN and calls Fnc品番_Check_2. It returns
    ''' mstrHINBAN_NM on success and Nothing otherwise, and each call overwrites the shared object's
    ''' fields.
    ''' </summary>
    Function fncHINBAN_Nm_Get(ByVal strCd As String) As String

        fncHINBAN_Nm_Get = Nothing

        With gobjHINBAN

            .mintKAISYA = gintIni会社
            .mstrHINBAN = strCd

            If .Fnc品番_Check_2() = True Then
                fncHINBAN_Nm_Get = .mstrHINBAN_NM
            End If

        End With

    End Function

    Private Sub txt売上品番F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上品番F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上品番F.NnsErrValue Then
        Else
            If txt売上品番F.Text = Nothing Then
                ' The default from entry 32 is kept as text, without numeric formatting.
                txt売上品番F.Text = gudt項目Data(32).mstrInitFrom
                gblnERR_On = True
            End If

            lbl売上品番F.Text = fncHINBAN_Nm_Get(txt売上品番F.Text)

            ' gblnFromTo is armed only by Enter in the KeyDown handler, when the copy flag is set.
            If gblnFromTo = True Then
                txt売上品番T.Text = txt売上品番F.Text
                lbl売上品番T.Text = lbl売上品番F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt売上品番F.NnsErrValue

    End Sub

    Private Sub txt売上品番T_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上品番T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上品番T.NnsErrValue Then
        Else
            If txt売上品番T.Text = Nothing Then
                txt売上品番T.Text = gudt項目Data(32).mstrInitTo
                txt売上品番T.Focus()
                gblnERR_On = True
            End If

            ' Compared as text rather than as numbers, so "9" > "10" is true and raises the range
            ' message.
            If txt売上品番F.Text > txt売上品番T.Text Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt売上品番T.Focus()
                    gblnERR_On = True
                End With

            Else
                lbl売上品番T.Text = fncHINBAN_Nm_Get(txt売上品番T.Text)

                ' On a valid range the To name is refreshed and the status message is cleared by
                ' displaying an empty string.
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                gblnERR_On = False

            End If
        End If

        gblnChk_Cancel = txt売上品番T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Arms the From-to-To copy only when entry 32's copy flag is 1, the key is Enter and the text
    ''' is non-empty with a nonzero Val. Text such as "ABC" gives Val 0 and arms nothing, and the
    ''' next LostFocus consumes and clears the flag.
    ''' </summary>
    Private Sub txt売上品番F_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt売上品番F.KeyDown

        If gudt項目Data(32).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt売上品番F.Text = Nothing Then
                    Exit Sub
                End If
                If Val(txt売上品番F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears all of gobjSyohn, fills entry 0 with company, store 0 and the item code, then calls
    ''' fnc商品_get. It returns entry 0's name on success and an empty string otherwise, whereas
    ''' fncHINBAN_Nm_Get returns Nothing.
    ''' </summary>
    Private Function fncSYOHN_Nm_Get(ByVal lngSyohn As Long) As String
        fncSYOHN_Nm_Get = ""

        With gobjSyohn

            .sub商品_Clear_All()
            .mudtSYOHN(0).mintKAISYA = gintIni会社
            .mudtSYOHN(0).mintTENPO = 0
            .mudtSYOHN(0).mlngCD = lngSyohn

            If .fnc商品_get = True Then
                fncSYOHN_Nm_Get = .mudtSYOHN(0).mstrNM
            End If

        End With

    End Function

    Private Sub txt売上商品F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上商品F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上商品F.NnsErrValue Then
        Else
            Dim lngValue As Long

            If txt売上商品F.Text = Nothing Then
                ' The default from entry 26 is assigned unformatted, and the code is then looked
                ' up as a Long.
                txt売上商品F.Text = gudt項目Data(26).mlngInitFrom
                gblnERR_On = True
            End If

            lngValue = txt売上商品F.Text
            lbl売上商品F.Text = fncSYOHN_Nm_Get(lngValue)
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt売上商品F.NnsErrValue

    End Sub

    Private Sub txt売上回数F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上回数F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上回数F.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上回数F.Text = Nothing Then
                ' Same numeric From handling as the unit price field, using entry 30 for the
                ' default.
                txt売上回数F.Text = Format(gudt項目Data(30).mlngInitFrom, "#,##0")
                gblnERR_On = True
            End If

            intValue = txt売上回数F.Text
            txt売上回数F.Text = Format(intValue, "#,##0")
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt売上回数F.NnsErrValue

    End Sub

    Private Sub txt売上回数T_LostFocus(ByVal sender As Object, e As System.EventArgs) Handles txt売上回数T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上回数T.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上回数T.Text = Nothing Then
                txt売上回数T.Text = Format(gudt項目Data(30).mlngInitTo, "#,##0")
                txt売上回数T.Focus()
                gblnERR_On = True
            End If

            intValue = txt売上回数T.Text
            txt売上回数T.Text = Format(intValue, "#,##0")

            ' Range check on the #,##0 texts, as for unit price; on success no message is cleared
            ' here.
            If CInt(txt売上回数F.Text) > CInt(txt売上回数T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt売上回数T.Focus()
                    gblnERR_On = True
                End With
            End If
        End If

        gblnChk_Cancel = txt売上回数T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Double-clicking either store field goes to subタグ処理, as do the date, department and label
    ''' handlers below.
    ''' </summary>
    Private Sub txt売上店舗F_DoubleClick(sender As Object, e As System.EventArgs) Handles txt売上店舗F.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt売上店舗F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上店舗F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上店舗F.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上店舗F.Text = Nothing Then
                txt売上店舗F.Text = gudt項目Data(24).mlngInitFrom
                gblnERR_On = True
            End If

            ' The store code is not reformatted. A pending gblnFromTo copies both code and name to
            ' the To side.
            intValue = txt売上店舗F.Text
            lbl売上店舗F.Text = fncTenpo_Nm_Get(intValue)

            If gblnFromTo = True Then
                txt売上店舗T.Text = txt売上店舗F.Text
                lbl売上店舗T.Text = lbl売上店舗F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt売上店舗F.NnsErrValue

    End Sub

    Private Sub txt売上店舗T_DoubleClick(sender As Object, e As System.EventArgs) Handles txt売上店舗T.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt売上店舗T_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上店舗T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上店舗T.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上店舗T.Text = Nothing Then
                txt売上店舗T.Text = gudt項目Data(24).mlngInitTo
                txt売上店舗T.Focus()
                gblnERR_On = True
            End If

            ' Store codes are compared numerically after CInt, unlike the text comparison of
            ' product numbers.
            If CInt(txt売上店舗F.Text) > CInt(txt売上店舗T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt売上店舗T.Focus()
                    gblnERR_On = True
                End With
            Else
                intValue = txt売上店舗T.Text
                lbl売上店舗T.Text = fncTenpo_Nm_Get(intValue)

                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                gblnERR_On = False

            End If
        End If

        gblnChk_Cancel = txt売上店舗T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Same Enter rule as the product-number field, using entry 24's copy flag.
    ''' </summary>
    Private Sub txt売上店舗F_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt売上店舗F.KeyDown

        If gudt項目Data(24).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt売上店舗F.Text = Nothing Then
                    Exit Sub
                End If
                If Val(txt売上店舗F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A label click is ignored when entry 24's mintToTxtFlag is 1; otherwise it goes to subタグ処理.
    ''' </summary>
    Private Sub lbl売上店舗_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl売上店舗.MouseClick

        If gudt項目Data(24).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        subタグ処理()

    End Sub

    Private Sub cbo売上店舗F_DropDown(sender As Object, e As System.EventArgs) Handles cbo売上店舗F.DropDown
        ' While open, the combo is widened to 146 pixels starting 152 right of the item's X. When
        ' closed it shrinks to a 20-pixel button at +277, ending at 297, beside the open list's
        ' right edge at 298. The To combo uses 320 and 445 the same way, ending at 466 and 465.
        cbo売上店舗F.SetBounds(gudt項目Data(24).mintPosX + 152, gudt項目Data(24).mintPosY, 146, 20)
        cbo売上店舗F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上店舗F_DropDownClosed(sender As Object, e As System.EventArgs) Handles cbo売上店舗F.DropDownClosed
        cbo売上店舗F.SetBounds(gudt項目Data(24).mintPosX + 277, gudt項目Data(24).mintPosY, 20, 20)
        cbo売上店舗F.Refresh()
        ' After a From pick, focus moves to the To text box.
        txt売上店舗T.Focus()
    End Sub

    Private Sub cbo売上店舗T_DropDown(sender As Object, e As System.EventArgs) Handles cbo売上店舗T.DropDown
        cbo売上店舗T.SetBounds(gudt項目Data(24).mintPosX + 320, gudt項目Data(24).mintPosY, 146, 20)
        cbo売上店舗T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上店舗T_DropDownClosed(sender As Object, e As System.EventArgs) Handles cbo売上店舗T.DropDownClosed
        cbo売上店舗T.SetBounds(gudt項目Data(24).mintPosX + 445, gudt項目Data(24).mintPosY, 20, 20)
        cbo売上店舗T.Refresh()
        ' Focus goes to the To text box and then to the next tab stop, wrapping if needed, so the
        ' store item is left behind.
        txt売上店舗T.Focus()
        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub cbo売上店舗F_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cbo売上店舗F.SelectionChangeCommitted
        Dim dwROW As DataRow

        ' The selected index is used directly as a row index of gdtbTenpo, so the combo's items
        ' must be in the same order as that table's rows.
        dwROW = gdtbTenpo.Rows(cbo売上店舗F.SelectedIndex)
        ' ####0 writes the code with no separators; with copy flag 1 the To side is filled at
        ' once, without Enter.
        txt売上店舗F.Text = Format(CInt(dwROW("CD")), "####0")
        lbl売上店舗F.Text = fncTenpo_Nm_Get(dwROW("CD"))

        If gudt項目Data(24).mintCopyFlag = 1 Then
            txt売上店舗T.Text = txt売上店舗F.Text
            lbl売上店舗T.Text = lbl売上店舗F.Text
        End If
    End Sub

    Private Sub cbo売上店舗T_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cbo売上店舗T.SelectionChangeCommitted
        Dim dwROW As DataRow

        ' To pick: same index-to-row mapping, without any copy.
        dwROW = gdtbTenpo.Rows(cbo売上店舗T.SelectedIndex)
        txt売上店舗T.Text = Format(CInt(dwROW("CD")), "####0")
        lbl売上店舗T.Text = fncTenpo_Nm_Get(dwROW("CD"))
    End Sub

    Private Sub txt売上日付F_DoubleClick(sender As Object, e As System.EventArgs) Handles txt売上日付F.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt売上日付F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上日付F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上日付F.NnsErrValue Then
        Else
            If txt売上日付F.Text = Nothing Then
                ' Date default from entry 23 is assigned as-is; there is no name lookup for dates.
                txt売上日付F.Text = gudt項目Data(23).mlngInitFrom
                gblnERR_On = True
            End If

            If gblnFromTo = True Then
                txt売上日付T.Text = txt売上日付F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt売上日付F.NnsErrValue
    End Sub

    Private Sub txt売上日付T_DoubleClick(sender As Object, e As System.EventArgs) Handles txt売上日付T.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt売上日付T_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上日付T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上日付T.NnsErrValue Then
        Else
            If txt売上日付T.Text = Nothing Then
                txt売上日付T.Text = gudt項目Data(23).mlngInitTo
                txt売上日付T.Focus()
                gblnERR_On = True
            End If

            ' Slashes are stripped so both texts compare as integers, e.g. "12/34" becomes 1234;
            ' the order holds only when both texts share the same digit layout.
            If CInt(Replace(txt売上日付F.Text, "/", "")) > CInt(Replace(txt売上日付T.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt売上日付T.Focus()
                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt売上日付T.NnsErrValue
    End Sub

    Private Sub txt売上日付F_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt売上日付F.KeyDown

        ' Same Enter rule, using entry 23's copy flag.
        If gudt項目Data(23).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt売上日付F.Text = Nothing Then
                    Exit Sub
                End If
                If Val(txt売上日付F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    Private Sub lbl売上日付_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl売上日付.MouseClick

        If gudt項目Data(23).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        subタグ処理()
    End Sub

    ''' <summary>
    ''' Clicking either date combo goes to subタグ処理 rather than opening a list.
    ''' </summary>
    Private Sub cbo売上日付F_Click(sender As Object, e As System.EventArgs) Handles cbo売上日付F.Click
        subタグ処理()
    End Sub

    Private Sub cbo売上日付T_Click(sender As Object, e As System.EventArgs) Handles cbo売上日付T.Click
        subタグ処理()
    End Sub

    ''' <summary>
    ''' Returns a department name only when entry 25's mintFlag is 1. Rows.Find searches by primary
    ''' key, so gdtbBumon must have one. The result is Nothing when the flag is off or no row
    ''' matches.
    ''' </summary>
    Public Function fncBUMON_Nm_Get(ByVal intCd As Integer) As String

        Dim objKEY(0) As Object
        Dim myDatarow As DataRow
        fncBUMON_Nm_Get = Nothing

        If gudt項目Data(25).mintFlag = 1 Then
            objKEY(0) = intCd
            myDatarow = gdtbBumon.Rows.Find(objKEY)
            If myDatarow Is Nothing Then
                Exit Function
            End If
            fncBUMON_Nm_Get = myDatarow("NM").ToString

        End If

    End Function

    Private Sub txt売上部門F_DoubleClick(sender As Object, e As System.EventArgs) Handles txt売上部門F.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' Same From pattern using entry 25. The name comes from fncBUMON_Nm_Get, and a pending
    ''' gblnFromTo copies code and name to the To side.
    ''' </summary>
    Private Sub txt売上部門F_LostFocus(sender As Object, e As System.EventArgs) Handles txt売上部門F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt売上部門F.NnsErrValue Then
        Else
            Dim intValue As Integer

            If txt売上部門F.Text = Nothing Then
                txt売上部門F.Text = gudt項目Data(25).mlngInitFrom
                gblnERR_On = True
            End If

            intValue = txt売上部門F.Text
            lbl売上部門F.Text = fncBUMON_Nm_Get(intValue)

            If gblnFromTo = True Then
                txt売上部門T.Text = txt売上部門F.Text
                lbl売上部門T.Text = lbl売上部門F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt売上部門F.NnsErrValue

    End Sub

    ''' <summary>
    ''' The To department field's double-click also goes to subタグ処理.
    ''' </summary>
    Private Sub txt売上部門T_DoubleClick(sender As Object, e As System.EventArgs) Handles txt売上部門T.DoubleClick
        subタグ処理()
    End Sub

End Class

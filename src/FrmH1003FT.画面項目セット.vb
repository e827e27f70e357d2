Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports H1003FT.cls共通処理
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports.Viewer

Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' [説明]項目名を画面に表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub sub画面項目セット処理()

        ' Lays out every configured search field from gudt項目Data and the radio settings in
        ' gudtラジオボックス項目Data(1), then fills the free-category and holder captions. Controls are
        ' only ever positioned and shown. The rank note labels and the department button are the
        ' only things hidden, so calling this again never undoes an earlier layout.
        Dim i As Integer

        ' Entry 0 is not a field. Only its mstrMemo1 is used, with trailing spaces removed, as the
        ' header title. The field loop starts at 1, so this entry is never laid out.
        gHeaderTitle = RTrim(gudt項目Data(0).mstrMemo1)

        'イベント前処理
        For i = 1 To Math.Round(gintMax項目 / 2, 0)

            ' The bound is Math.Round(gintMax項目 / 2, 0), worked out once before the first pass, so
            ' only the first half of the entries is laid out. Math.Round without a mode rounds
            ' halves to even. gintMax項目 = 69 gives 34.5, rounded to 34, so Case 35 is never
            ' reached. 70 gives 35, and 7 gives 3.5, rounded to 4. gintMax項目 of 0 or 1 gives 0 and
            ' lays out no field. gudt項目Data needs at least bound plus one elements, or the
            ' indexing below throws.
            With gudt項目Data(i)
                ' The entry index alone picks the field. The Case values are neither contiguous
                ' nor in numeric order (29 sits after 13). Indexes with no Case, such as 17 to 22
                ' and 34, are passed over. Apart from the department entry, a field is laid out
                ' only when its mintFlag is 1, and any other value leaves its controls exactly as
                ' they were.
                Select Case i
                    ' Postal code is laid out only when the loop bound reaches 1, which needs
                    ' gintMax項目 of at least 2 (2 / 2 = 1). Its combos cbo郵便番号F and cbo郵便番号T get
                    ' Top and Left below, but this case never sets their Visible. They keep
                    ' whatever visibility they had before this call.
                    Case 1
                        If .mintFlag = 1 Then    '郵便番号
                            ' mstrName is copied into the caption unchanged. Only the header title
                            ' from entry 0 is passed through RTrim, so trailing spaces in a field
                            ' name stay in the label text.
                            Me.lbl郵便番号.Text = .mstrName

                            ' Each field takes two tab slots: the From box gets mintIndex * 2 - 1
                            ' and the To box gets mintIndex * 2. So mintIndex = 3 gives 5 and 6.
                            ' Distinct mintIndex values keep the pairs from colliding and put From
                            ' before To. mintTabStop is assigned to the Boolean TabStop, so a
                            ' numeric 0 gives False and any other number True.
                            Me.txt郵便番号F.TabIndex = .mintIndex * 2 - 1
                            ' The one mintTabStop value goes to both boxes, so From and To are
                            ' either both in the tab order or both out of it. TabIndex is still
                            ' assigned when TabStop ends up False, so the slot numbers are
                            ' reserved either way.
                            Me.txt郵便番号F.TabStop = .mintTabStop
                            Me.txt郵便番号T.TabIndex = .mintIndex * 2
                            Me.txt郵便番号T.TabStop = .mintTabStop

                            ' NnsMaxByte and the standard MaxLength of both boxes all take the
                            ' same mintNnsMaxByte. From and To therefore accept the same length.
                            ' For example, mintNnsMaxByte = 7 caps each of the two boxes at 7
                            ' through both properties.
                            Me.txt郵便番号F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt郵便番号T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt郵便番号F.MaxLength = .mintNnsMaxByte
                            Me.txt郵便番号T.MaxLength = .mintNnsMaxByte

                            ' Every control of a row takes the same mintPosY, so the caption, both
                            ' boxes, both combos and the から label share one line.
                            Me.lbl郵便番号.Top = .mintPosY
                            ' Top is set on the From box and its combo together, so the combo
                            ' stays level with the box whenever mintPosY changes.
                            Me.txt郵便番号F.Top = .mintPosY
                            Me.cbo郵便番号F.Top = .mintPosY
                            Me.lbl郵便番号から.Top = .mintPosY

                            ' The To box and its combo take the same mintPosY as the From side.
                            ' With mintPosY = 40, all six controls of the row get Top 40.
                            Me.txt郵便番号T.Top = .mintPosY
                            Me.cbo郵便番号T.Top = .mintPosY

                            ' Every ranged field shares the same column offsets from mintPosX:
                            ' caption at 0, From box at +152, its combo at +277, the から label at
                            ' +297, To box at +320, and its combo at +445. With mintPosX = 10 they
                            ' land at 10, 162, 287, 307, 330 and 455. Fields without combos use
                            ' the same +152, +297 and +320, so their boxes line up in the same
                            ' columns.
                            Me.lbl郵便番号.Left = .mintPosX
                            Me.txt郵便番号F.Left = .mintPosX + 152
                            Me.cbo郵便番号F.Left = .mintPosX + 277
                            Me.lbl郵便番号から.Left = .mintPosX + 297
                            Me.txt郵便番号T.Left = .mintPosX + 320
                            Me.cbo郵便番号T.Left = .mintPosX + 445

                            ' The lookup-name labels sit one line lower, 21 below mintPosY. They
                            ' line up under the From box (+152) and the To box (+320).
                            Me.lbl郵便番号F.Top = .mintPosY + 21
                            ' With mintPosY = 40, both name labels go to Top 61 while the boxes
                            ' stay at 40. Nothing here checks the next entry's mintPosY, so
                            ' whether the next row clears this second line depends only on the
                            ' configured data.
                            Me.lbl郵便番号T.Top = .mintPosY + 21

                            Me.lbl郵便番号F.Left = .mintPosX + 152
                            Me.lbl郵便番号T.Left = .mintPosX + 320

                            ' The name labels are emptied on every layout, so no text from an
                            ' earlier lookup is left showing.
                            Me.lbl郵便番号F.Text = ""
                            Me.lbl郵便番号T.Text = ""

                            ' For an enabled postal field, the caption and the From box are turned
                            ' on. Everything on the To side is decided by the flags that follow.
                            Me.lbl郵便番号.Visible = True
                            Me.txt郵便番号F.Visible = True
                            ' lbl郵便番号F is shown here whatever mintNoteFlag is. The check below
                            ' therefore only decides lbl郵便番号T.
                            Me.lbl郵便番号F.Visible = True

                            ' The To-side name label appears only when mintNoteFlag is neither 1
                            ' nor 2 and the To box is turned on.
                            If .mintNoteFlag <> 2 AndAlso .mintNoteFlag <> 1 Then
                                Me.lbl郵便番号F.Visible = True
                                ' For example, mintNoteFlag = 0 with mintToTxtFlag = 1 shows
                                ' lbl郵便番号T. mintNoteFlag = 1 or 2 leaves lbl郵便番号T at its earlier
                                ' visibility, even when the To box itself is shown below.
                                If .mintToTxtFlag = 1 Then Me.lbl郵便番号T.Visible = True
                            End If

                            ' Without mintToTxtFlag = 1 the field is a single From box. The から
                            ' label and To box then keep the visibility they already had.
                            If .mintToTxtFlag = 1 Then
                                ' The から label and the To box are switched on together, so a To
                                ' box shown by this routine has its separator beside it.
                                Me.lbl郵便番号から.Visible = True
                                Me.txt郵便番号T.Visible = True
                            End If

                        End If

                    ' Member store is laid out once the loop bound reaches 2, which needs
                    ' gintMax項目 of at least 3, since 3 / 2 = 1.5 rounds to 2. It uses the full
                    ' layout: caption, two boxes, two combos and two name labels on the shared
                    ' columns.
                    Case 2
                        If .mintFlag = 1 Then    '加入店舗
                            Me.lbl加入店舗.Text = .mstrName

                            ' For example, mintIndex = 1 gives the From box tab slot 1 and the To
                            ' box slot 2. A field with mintIndex = 2 would follow at 3 and 4.
                            Me.txt加入店舗F.TabIndex = .mintIndex * 2 - 1
                            Me.txt加入店舗F.TabStop = .mintTabStop
                            Me.txt加入店舗T.TabIndex = .mintIndex * 2
                            Me.txt加入店舗T.TabStop = .mintTabStop

                            ' Here NnsMaxByte and MaxLength are set box by box rather than
                            ' property by property. The order has no effect, because each of the
                            ' four assignments receives the same mintNnsMaxByte.
                            Me.txt加入店舗F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt加入店舗F.MaxLength = .mintNnsMaxByte
                            Me.txt加入店舗T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt加入店舗T.MaxLength = .mintNnsMaxByte

                            Me.lbl加入店舗.Top = .mintPosY
                            Me.txt加入店舗F.Top = .mintPosY
                            Me.cbo加入店舗F.Top = .mintPosY
                            Me.lbl加入店舗から.Top = .mintPosY
                            Me.txt加入店舗T.Top = .mintPosY
                            Me.cbo加入店舗T.Top = .mintPosY

                            Me.lbl加入店舗.Left = .mintPosX
                            Me.txt加入店舗F.Left = .mintPosX + 152
                            Me.cbo加入店舗F.Left = .mintPosX + 277
                            Me.lbl加入店舗から.Left = .mintPosX + 297
                            Me.txt加入店舗T.Left = .mintPosX + 320
                            Me.cbo加入店舗T.Left = .mintPosX + 445

                            ' For example, mintPosX = 20 and mintPosY = 60 put lbl加入店舗F at Left
                            ' 172, Top 81, and lbl加入店舗T at Left 340, Top 81.
                            Me.lbl加入店舗F.Top = .mintPosY + 21
                            Me.lbl加入店舗T.Top = .mintPosY + 21

                            Me.lbl加入店舗F.Left = .mintPosX + 152
                            Me.lbl加入店舗T.Left = .mintPosX + 320

                            Me.lbl加入店舗F.Text = ""
                            Me.lbl加入店舗T.Text = ""

                            ' Unlike the postal code, the store's From combo is turned on with the
                            ' From box. The From side therefore appears as caption, box, combo and
                            ' name label together.
                            Me.lbl加入店舗.Visible = True
                            Me.txt加入店舗F.Visible = True
                            Me.cbo加入店舗F.Visible = True
                            Me.lbl加入店舗F.Visible = True

                            ' For store, staff and area, the To-side name label follows
                            ' mintToTxtFlag alone; mintNoteFlag is not consulted.
                            If .mintToTxtFlag = 1 Then
                                Me.lbl加入店舗から.Visible = True
                                Me.txt加入店舗T.Visible = True
                                Me.cbo加入店舗T.Visible = True
                                ' With mintToTxtFlag other than 1, none of these four To-side
                                ' controls is touched. Any of them that an earlier call had shown
                                ' stays visible.
                                Me.lbl加入店舗T.Visible = True
                            End If

                        End If

                    ' Staff follows the store pattern line for line with its own controls. A
                    ' change to the +152, +277, +297, +320 or +445 offsets must be repeated in
                    ' every case that uses them, or this row would drift out of the shared
                    ' columns.
                    Case 3
                        If .mintFlag = 1 Then    '担当者
                            Me.lbl担当者.Text = .mstrName

                            ' For example, mintIndex = 2 gives tab slots 3 and 4, directly after a
                            ' field configured with mintIndex = 1 at slots 1 and 2.
                            Me.txt担当者F.TabIndex = .mintIndex * 2 - 1
                            Me.txt担当者F.TabStop = .mintTabStop
                            Me.txt担当者T.TabIndex = .mintIndex * 2
                            Me.txt担当者T.TabStop = .mintTabStop

                            Me.txt担当者F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt担当者F.MaxLength = .mintNnsMaxByte
                            Me.txt担当者T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt担当者T.MaxLength = .mintNnsMaxByte

                            Me.lbl担当者.Top = .mintPosY
                            Me.txt担当者F.Top = .mintPosY
                            Me.cbo担当者F.Top = .mintPosY
                            Me.lbl担当者から.Top = .mintPosY
                            Me.txt担当者T.Top = .mintPosY
                            Me.cbo担当者T.Top = .mintPosY

                            Me.lbl担当者.Left = .mintPosX
                            Me.txt担当者F.Left = .mintPosX + 152
                            Me.cbo担当者F.Left = .mintPosX + 277
                            Me.lbl担当者から.Left = .mintPosX + 297
                            Me.txt担当者T.Left = .mintPosX + 320
                            Me.cbo担当者T.Left = .mintPosX + 445

                            ' For example, mintPosY = 100 puts both staff name labels at Top 121,
                            ' one line below the boxes.
                            Me.lbl担当者F.Top = .mintPosY + 21
                            Me.lbl担当者T.Top = .mintPosY + 21

                            Me.lbl担当者F.Left = .mintPosX + 152
                            Me.lbl担当者T.Left = .mintPosX + 320

                            Me.lbl担当者F.Text = ""
                            Me.lbl担当者T.Text = ""

                            Me.lbl担当者.Visible = True
                            Me.txt担当者F.Visible = True
                            Me.cbo担当者F.Visible = True
                            Me.lbl担当者F.Visible = True

                            ' mintNoteFlag is not read for staff. An entry with a note flag set
                            ' shows no note and hides nothing here.
                            If .mintToTxtFlag = 1 Then
                                Me.lbl担当者から.Visible = True
                                Me.txt担当者T.Visible = True
                                Me.cbo担当者T.Visible = True
                                Me.lbl担当者T.Visible = True
                            End If

                        End If

                    ' Area uses the same layout as store and staff, with combos at +277 and +445.
                    ' It is reached once gintMax項目 is at least 7, since 7 / 2 = 3.5 rounds to 4.
                    Case 4
                        If .mintFlag = 1 Then    '地区
                            Me.lbl地区.Text = .mstrName

                            ' For example, mintIndex = 4 gives the area boxes tab slots 7 and 8.
                            Me.txt地区F.TabIndex = .mintIndex * 2 - 1
                            Me.txt地区F.TabStop = .mintTabStop
                            Me.txt地区T.TabIndex = .mintIndex * 2
                            Me.txt地区T.TabStop = .mintTabStop

                            Me.txt地区F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt地区F.MaxLength = .mintNnsMaxByte
                            Me.txt地区T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt地区T.MaxLength = .mintNnsMaxByte

                            Me.lbl地区.Top = .mintPosY
                            Me.txt地区F.Top = .mintPosY
                            Me.cbo地区F.Top = .mintPosY
                            Me.lbl地区から.Top = .mintPosY
                            Me.txt地区T.Top = .mintPosY
                            Me.cbo地区T.Top = .mintPosY

                            Me.lbl地区.Left = .mintPosX
                            Me.txt地区F.Left = .mintPosX + 152
                            Me.cbo地区F.Left = .mintPosX + 277
                            Me.lbl地区から.Left = .mintPosX + 297
                            Me.txt地区T.Left = .mintPosX + 320
                            Me.cbo地区T.Left = .mintPosX + 445

                            Me.lbl地区F.Top = .mintPosY + 21
                            Me.lbl地区T.Top = .mintPosY + 21

                            Me.lbl地区F.Left = .mintPosX + 152
                            Me.lbl地区T.Left = .mintPosX + 320

                            ' The name labels are emptied before any Visible change below, so a
                            ' label shown by this call starts with no text.
                            Me.lbl地区F.Text = ""
                            Me.lbl地区T.Text = ""

                            Me.lbl地区.Visible = True
                            Me.txt地区F.Visible = True
                            Me.cbo地区F.Visible = True
                            Me.lbl地区F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl地区から.Visible = True
                                Me.txt地区T.Visible = True
                                Me.cbo地区T.Visible = True
                                Me.lbl地区T.Visible = True
                            End If
                        End If

                    ' Rank has no combos. Its lblランクF and lblランクT labels are never moved, filled
                    ' or shown in this routine; they can only be hidden by the note check further
                    ' down.
                    Case 5
                        If .mintFlag = 1 Then    'ランク
                            Me.lblランク.Text = .mstrName

                            ' For example, mintIndex = 5 gives tab slots 9 and 10.
                            Me.txtランクF.TabIndex = .mintIndex * 2 - 1
                            Me.txtランクF.TabStop = .mintTabStop
                            Me.txtランクT.TabIndex = .mintIndex * 2
                            Me.txtランクT.TabStop = .mintTabStop

                            Me.txtランクF.NnsMaxByte = .mintNnsMaxByte
                            Me.txtランクT.NnsMaxByte = .mintNnsMaxByte
                            Me.txtランクF.MaxLength = .mintNnsMaxByte
                            Me.txtランクT.MaxLength = .mintNnsMaxByte

                            ' Rank has no combo boxes, so only the caption, both boxes and the から
                            ' label are placed, on the shared columns.
                            Me.lblランク.Top = .mintPosY
                            Me.txtランクF.Top = .mintPosY
                            Me.lblランクから.Top = .mintPosY
                            Me.txtランクT.Top = .mintPosY

                            Me.lblランク.Left = .mintPosX
                            Me.txtランクF.Left = .mintPosX + 152
                            Me.lblランクから.Left = .mintPosX + 297
                            Me.txtランクT.Left = .mintPosX + 320

                            ' The rank caption and From box are turned on for every enabled rank
                            ' field. The To half follows mintToTxtFlag as in the other cases.
                            Me.lblランク.Visible = True
                            Me.txtランクF.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lblランクから.Visible = True
                                Me.txtランクT.Visible = True
                            End If

                            ' Rank is the only field in the loop that hides controls: mintNoteFlag
                            ' = 1 turns lblランクF and lblランクT off. Their position and text are not
                            ' set in this routine.
                            If .mintNoteFlag <> 2 Then
                                ' For example, mintNoteFlag = 1 with mintToTxtFlag = 1 still shows
                                ' the To box, but hides both rank labels. mintNoteFlag = 0 or 2
                                ' leaves the labels as they were.
                                If .mintNoteFlag = 1 Then
                                    Me.lblランクF.Visible = False
                                    Me.lblランクT.Visible = False

                                ElseIf .mintToTxtFlag = 1 Then

                                End If
                            End If

                        End If

                    ' Trade area has only a caption, two boxes and a から label: no combo, no name
                    ' label and no note. It is reached once gintMax項目 is at least 11, since 11 / 2
                    ' = 5.5 rounds to 6.
                    Case 6
                        If .mintFlag = 1 Then    '商圏
                            Me.lbl商圏.Text = .mstrName

                            ' For example, mintIndex = 6 gives tab slots 11 and 12.
                            Me.txt商圏F.TabIndex = .mintIndex * 2 - 1
                            Me.txt商圏F.TabStop = .mintTabStop
                            Me.txt商圏T.TabIndex = .mintIndex * 2
                            Me.txt商圏T.TabStop = .mintTabStop

                            Me.txt商圏F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt商圏F.MaxLength = .mintNnsMaxByte
                            Me.txt商圏T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt商圏T.MaxLength = .mintNnsMaxByte

                            Me.lbl商圏.Top = .mintPosY
                            Me.txt商圏F.Top = .mintPosY
                            Me.lbl商圏から.Top = .mintPosY
                            Me.txt商圏T.Top = .mintPosY

                            ' With mintPosX = 10, the four controls land at Left 10, 162, 307 and
                            ' 330. This leaves the +277 combo column empty on this row.
                            Me.lbl商圏.Left = .mintPosX
                            Me.txt商圏F.Left = .mintPosX + 152
                            Me.lbl商圏から.Left = .mintPosX + 297
                            Me.txt商圏T.Left = .mintPosX + 320

                            Me.lbl商圏.Visible = True
                            Me.txt商圏F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl商圏から.Visible = True
                                Me.txt商圏T.Visible = True
                            End If
                        End If

                    ' Extraction list uses the same plain layout as trade area: caption, two boxes
                    ' and a から label. It is reached once gintMax項目 is at least 14 (13 / 2 = 6.5
                    ' rounds to 6).
                    Case 7
                        If .mintFlag = 1 Then    '抽出リスト
                            Me.lbl抽出リスト.Text = .mstrName

                            ' For example, mintIndex = 7 gives tab slots 13 and 14.
                            Me.txt抽出リストF.TabIndex = .mintIndex * 2 - 1
                            Me.txt抽出リストF.TabStop = .mintTabStop
                            Me.txt抽出リストT.TabIndex = .mintIndex * 2
                            Me.txt抽出リストT.TabStop = .mintTabStop

                            Me.txt抽出リストF.NnsMaxByte = .mintNnsMaxByte
                            Me.txt抽出リストT.NnsMaxByte = .mintNnsMaxByte
                            Me.txt抽出リストF.MaxLength = .mintNnsMaxByte
                            Me.txt抽出リストT.MaxLength = .mintNnsMaxByte

                            Me.lbl抽出リスト.Top = .mintPosY
                            Me.txt抽出リストF.Top = .mintPosY
                            Me.lbl抽出リストから.Top = .mintPosY
                            Me.txt抽出リストT.Top = .mintPosY

                            Me.lbl抽出リスト.Left = .mintPosX
                            Me.txt抽出リストF.Left = .mintPosX + 152
                            Me.lbl抽出リストから.Left = .mintPosX + 297
                            Me.txt抽出リストT.Left = .mintPosX + 320

                            Me.lbl抽出リスト.Visible = True
                            Me.txt抽出リストF.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl抽出リストから.Visible = True
                                Me.txt抽出リストT.Visible = True
                            End If
                        End If

                    ' Birth month has the plain ranged layout with no combos or name labels. It is
                    ' reached once gintMax項目 is at least 15, since 15 / 2 = 7.5 rounds to 8.
                    Case 8
                        If .mintFlag = 1 Then    '誕生月
                            Me.lbl誕生月.Text = .mstrName

                            ' For example, mintIndex = 8 gives the birth-month boxes tab slots 15
                            ' and 16.
                            Me.txt誕生月F.TabIndex = .mintIndex * 2 - 1
                            Me.txt誕生月F.TabStop = .mintTabStop
                            Me.txt誕生月T.TabIndex = .mintIndex * 2
                            Me.txt誕生月T.TabStop = .mintTabStop

                            Me.txt誕生月F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt誕生月T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt誕生月F.MaxLength = .mintNnsMaxByte
                            Me.txt誕生月T.MaxLength = .mintNnsMaxByte

                            Me.lbl誕生月.Top = .mintPosY
                            Me.txt誕生月F.Top = .mintPosY
                            Me.lbl誕生月から.Top = .mintPosY
                            Me.txt誕生月T.Top = .mintPosY

                            Me.lbl誕生月.Left = .mintPosX
                            Me.txt誕生月F.Left = .mintPosX + 152
                            Me.lbl誕生月から.Left = .mintPosX + 297
                            Me.txt誕生月T.Left = .mintPosX + 320

                            Me.lbl誕生月.Visible = True
                            Me.txt誕生月F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl誕生月から.Visible = True
                                Me.txt誕生月T.Visible = True
                            End If
                        End If

                    ' Gender adds a note label on the second line under the From box. It is
                    ' reached once gintMax項目 is at least 18, because 17 / 2 = 8.5 rounds to 8.
                    Case 9
                        If .mintFlag = 1 Then    '性別
                            Me.lbl性別.Text = .mstrName

                            Me.txt性別F.TabIndex = .mintIndex * 2 - 1
                            Me.txt性別F.TabStop = .mintTabStop
                            Me.txt性別T.TabIndex = .mintIndex * 2
                            Me.txt性別T.TabStop = .mintTabStop

                            Me.txt性別F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt性別T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt性別F.MaxLength = .mintNnsMaxByte
                            Me.txt性別T.MaxLength = .mintNnsMaxByte

                            Me.lbl性別.Top = .mintPosY
                            Me.txt性別F.Top = .mintPosY
                            Me.lbl性別から.Top = .mintPosY
                            Me.txt性別T.Top = .mintPosY

                            Me.lbl性別.Left = .mintPosX
                            Me.txt性別F.Left = .mintPosX + 152
                            Me.lbl性別から.Left = .mintPosX + 297
                            Me.txt性別T.Left = .mintPosX + 320

                            ' The note takes the place a name label would have. For example,
                            ' mintPosY = 80 and mintPosX = 10 put lbl性別Note at Top 101, Left 162.
                            Me.lbl性別Note.Top = .mintPosY + 21
                            Me.lbl性別Note.Left = .mintPosX + 152

                            ' The note is cleared before the flag check, so a note from an earlier
                            ' layout cannot survive.
                            Me.lbl性別Note.Text = ""

                            ' The caption and the From box are turned on before the To and note
                            ' checks, so they show whatever the two flags hold.
                            Me.lbl性別.Visible = True
                            Me.txt性別F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl性別から.Visible = True
                                Me.txt性別T.Visible = True
                            End If

                            ' Only mintNoteFlag = 1 shows the note and fills it from
                            ' mstrNoteContents. With 2 or any other value it stays empty from the
                            ' clearing above.
                            If .mintNoteFlag <> 2 Then
                                ' The note is only ever shown here, never hidden. A note shown by
                                ' an earlier call stays visible, now with empty text, if the entry
                                ' later carries mintNoteFlag other than 1.
                                If .mintNoteFlag = 1 Then
                                    Me.lbl性別Note.Visible = True
                                    Me.lbl性別Note.Text = .mstrNoteContents
                                End If
                            End If

                        End If

                    ' Marital status has the gender layout with its own note label. It is reached
                    ' once gintMax項目 is at least 19, since 19 / 2 = 9.5 rounds to 10.
                    Case 10
                        If .mintFlag = 1 Then    '結婚
                            Me.lbl結婚.Text = .mstrName

                            ' For example, mintIndex = 10 gives tab slots 19 and 20.
                            Me.txt結婚F.TabIndex = .mintIndex * 2 - 1
                            Me.txt結婚F.TabStop = .mintTabStop
                            Me.txt結婚T.TabIndex = .mintIndex * 2
                            Me.txt結婚T.TabStop = .mintTabStop

                            Me.txt結婚F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt結婚T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt結婚F.MaxLength = .mintNnsMaxByte
                            Me.txt結婚T.MaxLength = .mintNnsMaxByte

                            Me.lbl結婚.Top = .mintPosY
                            Me.txt結婚F.Top = .mintPosY
                            Me.lbl結婚から.Top = .mintPosY
                            Me.txt結婚T.Top = .mintPosY

                            Me.lbl結婚.Left = .mintPosX
                            Me.txt結婚F.Left = .mintPosX + 152
                            Me.lbl結婚から.Left = .mintPosX + 297
                            Me.txt結婚T.Left = .mintPosX + 320

                            ' The marital-status note uses the same rule as the gender note: it
                            ' sits under the From box, is cleared, and is filled only for
                            ' mintNoteFlag = 1.
                            Me.lbl結婚Note.Top = .mintPosY + 21
                            Me.lbl結婚Note.Left = .mintPosX + 152

                            Me.lbl結婚Note.Text = ""

                            Me.lbl結婚.Visible = True
                            Me.txt結婚F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl結婚から.Visible = True
                                Me.txt結婚T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 Then
                                ' For example, mintNoteFlag = 1 and mstrNoteContents holding a
                                ' short hint show that hint at Top mintPosY + 21, under the From
                                ' box. mintNoteFlag = 2 leaves the label empty.
                                If .mintNoteFlag = 1 Then
                                    Me.lbl結婚Note.Visible = True
                                    Me.lbl結婚Note.Text = .mstrNoteContents
                                End If
                            End If

                        End If

                    ' Occupation has the plain ranged layout with no combos and no labels beyond
                    ' caption and から. It is reached once gintMax項目 is at least 22, because 21 / 2
                    ' = 10.5 rounds to 10.
                    Case 11
                        If .mintFlag = 1 Then    '職業
                            Me.lbl職業.Text = .mstrName

                            ' For example, mintIndex = 11 gives tab slots 21 and 22.
                            Me.txt職業F.TabIndex = .mintIndex * 2 - 1
                            Me.txt職業F.TabStop = .mintTabStop
                            Me.txt職業T.TabIndex = .mintIndex * 2
                            Me.txt職業T.TabStop = .mintTabStop

                            Me.txt職業F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt職業T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt職業F.MaxLength = .mintNnsMaxByte
                            Me.txt職業T.MaxLength = .mintNnsMaxByte

                            Me.lbl職業.Top = .mintPosY
                            Me.txt職業F.Top = .mintPosY
                            Me.lbl職業から.Top = .mintPosY
                            Me.txt職業T.Top = .mintPosY

                            Me.lbl職業.Left = .mintPosX
                            Me.txt職業F.Left = .mintPosX + 152
                            Me.lbl職業から.Left = .mintPosX + 297
                            Me.txt職業T.Left = .mintPosX + 320

                            Me.lbl職業.Visible = True
                            Me.txt職業F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl職業から.Visible = True
                                Me.txt職業T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 Then
                                If .mintNoteFlag = 1 Then
                                ElseIf .mintToTxtFlag = 1 Then
                                End If
                            End If

                        End If

                    ' DM issue shares the note layout of gender and marital status. It is reached
                    ' once gintMax項目 is at least 23, since 23 / 2 = 11.5 rounds to 12.
                    Case 12
                        If .mintFlag = 1 Then    'DM発行
                            Me.lblDM発行.Text = .mstrName

                            ' For example, mintIndex = 12 gives tab slots 23 and 24.
                            Me.txtDM発行F.TabIndex = .mintIndex * 2 - 1
                            Me.txtDM発行F.TabStop = .mintTabStop
                            Me.txtDM発行T.TabIndex = .mintIndex * 2
                            Me.txtDM発行T.TabStop = .mintTabStop

                            Me.txtDM発行F.NnsMaxByte = .mintNnsMaxByte
                            Me.txtDM発行T.NnsMaxByte = .mintNnsMaxByte
                            Me.txtDM発行F.MaxLength = .mintNnsMaxByte
                            Me.txtDM発行T.MaxLength = .mintNnsMaxByte

                            Me.lblDM発行.Top = .mintPosY
                            Me.txtDM発行F.Top = .mintPosY
                            Me.lblDM発行から.Top = .mintPosY
                            Me.txtDM発行T.Top = .mintPosY

                            Me.lblDM発行.Left = .mintPosX
                            Me.txtDM発行F.Left = .mintPosX + 152
                            Me.lblDM発行から.Left = .mintPosX + 297
                            Me.txtDM発行T.Left = .mintPosX + 320

                            ' The DM note follows the same rule: it sits under the From box, is
                            ' cleared, and is filled and shown only for mintNoteFlag = 1.
                            Me.lblDM発行Note.Top = .mintPosY + 21
                            Me.lblDM発行Note.Left = .mintPosX + 152

                            Me.lblDM発行Note.Text = ""

                            Me.lblDM発行.Visible = True
                            Me.txtDM発行F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lblDM発行から.Visible = True
                                Me.txtDM発行T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 Then
                                ' For example, mintNoteFlag = 1 fills the note from
                                ' mstrNoteContents and shows it. As with the other notes, nothing
                                ' here hides it again for other flag values.
                                If .mintNoteFlag = 1 Then
                                    Me.lblDM発行Note.Visible = True
                                    Me.lblDM発行Note.Text = .mstrNoteContents
                                End If
                            End If

                        End If

                    ' Join date is the first of the date rows. It is reached once gintMax項目 is at
                    ' least 26, because 25 / 2 = 12.5 rounds to 12.
                    Case 13
                        If .mintFlag = 1 Then    '入会日付
                            Me.lbl入会日付.Text = .mstrName

                            ' For example, mintIndex = 13 gives tab slots 25 and 26.
                            Me.txt入会日付F.TabIndex = .mintIndex * 2 - 1
                            Me.txt入会日付F.TabStop = .mintTabStop
                            Me.txt入会日付T.TabIndex = .mintIndex * 2
                            Me.txt入会日付T.TabStop = .mintTabStop

                            Me.txt入会日付F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt入会日付T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt入会日付F.MaxLength = .mintNnsMaxByte
                            Me.txt入会日付T.MaxLength = .mintNnsMaxByte

                            ' Date fields (entries 13, 29, 14, 15 and 23) carry a combo beside
                            ' each box at +277 and +445. The To combo is shown only together with
                            ' the To box.
                            Me.lbl入会日付.Top = .mintPosY
                            Me.txt入会日付F.Top = .mintPosY
                            Me.cbo入会日付F.Top = .mintPosY
                            Me.lbl入会日付から.Top = .mintPosY
                            Me.txt入会日付T.Top = .mintPosY
                            Me.cbo入会日付T.Top = .mintPosY

                            Me.lbl入会日付.Left = .mintPosX
                            Me.txt入会日付F.Left = .mintPosX + 152
                            Me.cbo入会日付F.Left = .mintPosX + 277
                            Me.lbl入会日付から.Left = .mintPosX + 297
                            Me.txt入会日付T.Left = .mintPosX + 320
                            Me.cbo入会日付T.Left = .mintPosX + 445

                            ' The From combo is shown whenever the field is enabled, whatever
                            ' mintToTxtFlag holds, so a single-box date still has its combo beside
                            ' it.
                            Me.lbl入会日付.Visible = True
                            Me.txt入会日付F.Visible = True
                            Me.cbo入会日付F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl入会日付から.Visible = True
                                Me.txt入会日付T.Visible = True
                                Me.cbo入会日付T.Visible = True
                            End If

                        End If

                    ' Valid date is reached only when the loop bound is at least 29, which needs
                    ' gintMax項目 of 58 or more; 57 / 2 = 28.5 rounds to 28 and stops one short.
                    Case 29
                        If .mintFlag = 1 Then    '有効日付
                            Me.lbl有効日付.Text = .mstrName

                            ' For example, mintIndex = 29 gives tab slots 57 and 58.
                            Me.txt有効日付F.TabIndex = .mintIndex * 2 - 1
                            Me.txt有効日付F.TabStop = .mintTabStop
                            Me.txt有効日付T.TabIndex = .mintIndex * 2
                            Me.txt有効日付T.TabStop = .mintTabStop

                            Me.txt有効日付F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt有効日付T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt有効日付F.MaxLength = .mintNnsMaxByte
                            Me.txt有効日付T.MaxLength = .mintNnsMaxByte

                            Me.lbl有効日付.Top = .mintPosY
                            Me.txt有効日付F.Top = .mintPosY
                            Me.cbo有効日付F.Top = .mintPosY
                            Me.lbl有効日付から.Top = .mintPosY
                            Me.txt有効日付T.Top = .mintPosY
                            Me.cbo有効日付T.Top = .mintPosY

                            Me.lbl有効日付.Left = .mintPosX
                            Me.txt有効日付F.Left = .mintPosX + 152
                            Me.cbo有効日付F.Left = .mintPosX + 277
                            Me.lbl有効日付から.Left = .mintPosX + 297
                            Me.txt有効日付T.Left = .mintPosX + 320
                            Me.cbo有効日付T.Left = .mintPosX + 445

                            ' Only the From half is shown unconditionally. With mintToTxtFlag = 1,
                            ' the To box, its combo and the から label appear together below.
                            Me.lbl有効日付.Visible = True
                            Me.txt有効日付F.Visible = True
                            Me.cbo有効日付F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl有効日付から.Visible = True
                                Me.txt有効日付T.Visible = True
                                Me.cbo有効日付T.Visible = True
                            End If

                        End If

                    ' Totalling period uses the same date layout. It is reached once gintMax項目 is
                    ' at least 27, since 27 / 2 = 13.5 rounds to 14.
                    Case 14
                        If .mintFlag = 1 Then    '集計期間
                            Me.lbl集計期間.Text = .mstrName

                            ' For example, mintIndex = 14 gives tab slots 27 and 28.
                            Me.txt集計期間F.TabIndex = .mintIndex * 2 - 1
                            Me.txt集計期間F.TabStop = .mintTabStop
                            Me.txt集計期間T.TabIndex = .mintIndex * 2
                            Me.txt集計期間T.TabStop = .mintTabStop

                            Me.txt集計期間F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt集計期間T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt集計期間F.MaxLength = .mintNnsMaxByte
                            Me.txt集計期間T.MaxLength = .mintNnsMaxByte

                            Me.lbl集計期間.Top = .mintPosY
                            Me.txt集計期間F.Top = .mintPosY
                            Me.cbo集計期間F.Top = .mintPosY
                            Me.lbl集計期間から.Top = .mintPosY
                            Me.txt集計期間T.Top = .mintPosY
                            Me.cbo集計期間T.Top = .mintPosY

                            Me.lbl集計期間.Left = .mintPosX
                            Me.txt集計期間F.Left = .mintPosX + 152
                            Me.cbo集計期間F.Left = .mintPosX + 277
                            Me.lbl集計期間から.Left = .mintPosX + 297
                            Me.txt集計期間T.Left = .mintPosX + 320
                            Me.cbo集計期間T.Left = .mintPosX + 445

                            Me.lbl集計期間.Visible = True
                            Me.txt集計期間F.Visible = True
                            Me.cbo集計期間F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl集計期間から.Visible = True
                                Me.txt集計期間T.Visible = True
                                Me.cbo集計期間T.Visible = True
                            End If
                        End If

                    ' Last visit date uses the date layout. It is reached once gintMax項目 is at
                    ' least 30, because 29 / 2 = 14.5 rounds to 14.
                    Case 15
                        If .mintFlag = 1 Then    '最終来店日
                            Me.lbl最終来店日.Text = .mstrName

                            ' For example, mintIndex = 15 gives tab slots 29 and 30.
                            Me.txt最終来店日F.TabIndex = .mintIndex * 2 - 1
                            Me.txt最終来店日F.TabStop = .mintTabStop
                            Me.txt最終来店日T.TabIndex = .mintIndex * 2
                            Me.txt最終来店日T.TabStop = .mintTabStop

                            Me.txt最終来店日F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt最終来店日T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt最終来店日F.MaxLength = .mintNnsMaxByte
                            Me.txt最終来店日T.MaxLength = .mintNnsMaxByte

                            Me.lbl最終来店日.Top = .mintPosY
                            Me.txt最終来店日F.Top = .mintPosY
                            Me.cbo最終来店日F.Top = .mintPosY
                            Me.lbl最終来店日から.Top = .mintPosY
                            Me.txt最終来店日T.Top = .mintPosY
                            Me.cbo最終来店日T.Top = .mintPosY

                            Me.lbl最終来店日.Left = .mintPosX
                            Me.txt最終来店日F.Left = .mintPosX + 152
                            Me.cbo最終来店日F.Left = .mintPosX + 277
                            Me.lbl最終来店日から.Left = .mintPosX + 297
                            Me.txt最終来店日T.Left = .mintPosX + 320
                            Me.cbo最終来店日T.Left = .mintPosX + 445

                            Me.lbl最終来店日.Visible = True
                            Me.txt最終来店日F.Visible = True
                            Me.cbo最終来店日F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl最終来店日から.Visible = True
                                Me.txt最終来店日T.Visible = True
                                Me.cbo最終来店日T.Visible = True
                            End If

                        End If

                    ' Period purchase amount has the plain ranged layout with no combos. It is
                    ' reached once gintMax項目 is at least 31, since 31 / 2 = 15.5 rounds to 16.
                    Case 16
                        If .mintFlag = 1 Then    '期間買上額
                            Me.lbl期間買上額.Text = .mstrName

                            ' For example, mintIndex = 16 gives tab slots 31 and 32.
                            Me.txt期間買上額F.TabIndex = .mintIndex * 2 - 1
                            Me.txt期間買上額F.TabStop = .mintTabStop
                            Me.txt期間買上額T.TabIndex = .mintIndex * 2
                            Me.txt期間買上額T.TabStop = .mintTabStop

                            Me.txt期間買上額F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt期間買上額T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt期間買上額F.MaxLength = .mintNnsMaxByte
                            Me.txt期間買上額T.MaxLength = .mintNnsMaxByte

                            Me.lbl期間買上額.Top = .mintPosY
                            Me.txt期間買上額F.Top = .mintPosY
                            Me.lbl期間買上額から.Top = .mintPosY
                            Me.txt期間買上額T.Top = .mintPosY

                            Me.lbl期間買上額.Left = .mintPosX
                            Me.txt期間買上額F.Left = .mintPosX + 152
                            Me.lbl期間買上額から.Left = .mintPosX + 297
                            Me.txt期間買上額T.Left = .mintPosX + 320

                            Me.lbl期間買上額.Visible = True
                            Me.txt期間買上額F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl期間買上額から.Visible = True
                                Me.txt期間買上額T.Visible = True
                            End If

                        End If

                    ' Sales date uses the date layout. It is reached once gintMax項目 is at least
                    ' 46, because 45 / 2 = 22.5 rounds to 22.
                    Case 23
                        If .mintFlag = 1 Then    '売上日付
                            Me.lbl売上日付.Text = .mstrName

                            ' For example, mintIndex = 23 gives tab slots 45 and 46.
                            Me.txt売上日付F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上日付F.TabStop = .mintTabStop
                            Me.txt売上日付T.TabIndex = .mintIndex * 2
                            Me.txt売上日付T.TabStop = .mintTabStop

                            Me.txt売上日付F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上日付T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上日付F.MaxLength = .mintNnsMaxByte
                            Me.txt売上日付T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上日付.Top = .mintPosY
                            Me.txt売上日付F.Top = .mintPosY
                            Me.cbo売上日付F.Top = .mintPosY
                            Me.lbl売上日付から.Top = .mintPosY
                            Me.txt売上日付T.Top = .mintPosY
                            Me.cbo売上日付T.Top = .mintPosY

                            Me.lbl売上日付.Left = .mintPosX
                            Me.txt売上日付F.Left = .mintPosX + 152
                            Me.cbo売上日付F.Left = .mintPosX + 277
                            Me.lbl売上日付から.Left = .mintPosX + 297
                            Me.txt売上日付T.Left = .mintPosX + 320
                            Me.cbo売上日付T.Left = .mintPosX + 445

                            Me.lbl売上日付.Visible = True
                            Me.txt売上日付F.Visible = True
                            Me.cbo売上日付F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上日付から.Visible = True
                                Me.txt売上日付T.Visible = True
                                Me.cbo売上日付T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 Then
                                If .mintNoteFlag = 1 Then
                                ElseIf .mintToTxtFlag = 1 Then
                                End If
                            End If

                        End If

                    ' Sales store is reached once gintMax項目 is at least 47, since 47 / 2 = 23.5
                    ' rounds to 24. It shows both combos, like member store, but decides its
                    ' To-side name label the way the postal code does.
                    Case 24
                        If .mintFlag = 1 Then    '売上店舗
                            Me.lbl売上店舗.Text = .mstrName

                            ' For example, mintIndex = 24 gives tab slots 47 and 48.
                            Me.txt売上店舗F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上店舗F.TabStop = .mintTabStop
                            Me.txt売上店舗T.TabIndex = .mintIndex * 2
                            Me.txt売上店舗T.TabStop = .mintTabStop

                            Me.txt売上店舗F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上店舗T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上店舗F.MaxLength = .mintNnsMaxByte
                            Me.txt売上店舗T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上店舗.Top = .mintPosY
                            Me.txt売上店舗F.Top = .mintPosY
                            Me.cbo売上店舗F.Top = .mintPosY
                            Me.lbl売上店舗から.Top = .mintPosY
                            Me.txt売上店舗T.Top = .mintPosY
                            Me.cbo売上店舗T.Top = .mintPosY

                            Me.lbl売上店舗.Left = .mintPosX
                            Me.txt売上店舗F.Left = .mintPosX + 152
                            Me.cbo売上店舗F.Left = .mintPosX + 277
                            Me.lbl売上店舗から.Left = .mintPosX + 297
                            Me.txt売上店舗T.Left = .mintPosX + 320
                            Me.cbo売上店舗T.Left = .mintPosX + 445

                            ' For example, mintPosX = 10 and mintPosY = 120 put lbl売上店舗F at Left
                            ' 162, Top 141, and lbl売上店舗T at Left 330, Top 141.
                            Me.lbl売上店舗F.Top = .mintPosY + 21
                            Me.lbl売上店舗T.Top = .mintPosY + 21

                            Me.lbl売上店舗F.Left = .mintPosX + 152
                            Me.lbl売上店舗T.Left = .mintPosX + 320

                            Me.lbl売上店舗F.Text = ""
                            Me.lbl売上店舗T.Text = ""

                            Me.lbl売上店舗.Visible = True
                            Me.txt売上店舗F.Visible = True
                            Me.cbo売上店舗F.Visible = True
                            ' lbl売上店舗F is shown here unconditionally. The check further down only
                            ' adds lbl売上店舗T, and only when mintNoteFlag is neither 1 nor 2 and the
                            ' To box is on.
                            Me.lbl売上店舗F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上店舗から.Visible = True
                                Me.txt売上店舗T.Visible = True
                                Me.cbo売上店舗T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 AndAlso .mintNoteFlag <> 1 Then
                                Me.lbl売上店舗F.Visible = True
                                ' For example, mintNoteFlag = 0 with mintToTxtFlag = 1 shows
                                ' lbl売上店舗T. mintNoteFlag = 2 with the same To flag shows the To
                                ' box and its combo, but leaves lbl売上店舗T as it was.
                                If .mintToTxtFlag = 1 Then Me.lbl売上店舗T.Visible = True
                            End If
                        End If

                    ' Sales department is reached once gintMax項目 is at least 50, because 49 / 2 =
                    ' 24.5 rounds to 24. This is the only entry whose mintFlag selects between two
                    ' different layouts.
                    Case 25
                        If .mintFlag = 1 Then    '売上部門

                            Me.lbl売上部門.Text = .mstrName

                            ' For example, mintIndex = 25 gives tab slots 49 and 50.
                            Me.txt売上部門F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上部門F.TabStop = .mintTabStop
                            Me.txt売上部門T.TabIndex = .mintIndex * 2
                            Me.txt売上部門T.TabStop = .mintTabStop

                            Me.txt売上部門F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上部門T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上部門F.MaxLength = .mintNnsMaxByte
                            Me.txt売上部門T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上部門.Top = .mintPosY
                            Me.txt売上部門F.Top = .mintPosY
                            Me.cbo売上部門F.Top = .mintPosY
                            Me.lbl売上部門から.Top = .mintPosY
                            Me.txt売上部門T.Top = .mintPosY
                            Me.cbo売上部門T.Top = .mintPosY

                            Me.lbl売上部門.Left = .mintPosX
                            Me.txt売上部門F.Left = .mintPosX + 152
                            Me.cbo売上部門F.Left = .mintPosX + 277
                            Me.lbl売上部門から.Left = .mintPosX + 297
                            Me.txt売上部門T.Left = .mintPosX + 320
                            Me.cbo売上部門T.Left = .mintPosX + 445

                            Me.lbl売上部門F.Top = .mintPosY + 21
                            Me.lbl売上部門T.Top = .mintPosY + 21

                            Me.lbl売上部門F.Left = .mintPosX + 152
                            Me.lbl売上部門T.Left = .mintPosX + 320

                            Me.lbl売上部門F.Text = ""
                            Me.lbl売上部門T.Text = ""

                            ' btn売上部門 is hidden whenever the department field uses this layout
                            ' with mintFlag 1.
                            Me.btn売上部門.Visible = False

                            ' The caption, From box, From combo and From name label are turned on
                            ' together. The To combo is shown only with the To box, so a
                            ' single-box department shows one combo.
                            Me.lbl売上部門.Visible = True
                            Me.txt売上部門F.Visible = True
                            Me.cbo売上部門F.Visible = True
                            Me.lbl売上部門F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上部門から.Visible = True
                                Me.txt売上部門T.Visible = True
                                Me.cbo売上部門T.Visible = True
                            End If

                            ' As with the sales store, the To-side name label needs mintNoteFlag
                            ' other than 1 and 2 as well as mintToTxtFlag = 1. lbl売上部門F is already
                            ' shown above.
                            If .mintNoteFlag <> 2 AndAlso .mintNoteFlag <> 1 Then
                                Me.lbl売上部門F.Visible = True
                                If .mintToTxtFlag = 1 Then Me.lbl売上部門T.Visible = True
                            End If

                        End If

                        ' For the department entry, mintFlag 10 or 11 skips the layout block above
                        ' and calls sub画面項目セット部門_SUb instead. Any other value except 1 does
                        ' nothing for this field. Or evaluates both comparisons, which has no side
                        ' effect here.
                        If .mintFlag = 10 Or .mintFlag = 11 Then
                            ' The call sits inside the With block for entry 25 but passes no
                            ' arguments. At most one call is made per run of this routine, because
                            ' entry 25 comes up once in the loop.
                            Call Me.sub画面項目セット部門_SUb()
                        End If

                    ' Sales product is reached once gintMax項目 is at least 51, since 51 / 2 = 25.5
                    ' rounds to 26. Its combos cbo売上商品F and cbo売上商品T are positioned below, but
                    ' this case sets no Visible on them.
                    Case 26
                        If .mintFlag = 1 Then    '売上商品
                            Me.lbl売上商品.Text = .mstrName

                            ' For example, mintIndex = 26 gives tab slots 51 and 52.
                            Me.txt売上商品F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上商品F.TabStop = .mintTabStop
                            Me.txt売上商品T.TabIndex = .mintIndex * 2
                            Me.txt売上商品T.TabStop = .mintTabStop

                            Me.txt売上商品F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上商品T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上商品F.MaxLength = .mintNnsMaxByte
                            Me.txt売上商品T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上商品.Top = .mintPosY
                            Me.txt売上商品F.Top = .mintPosY
                            Me.cbo売上商品F.Top = .mintPosY
                            Me.lbl売上商品から.Top = .mintPosY
                            Me.txt売上商品T.Top = .mintPosY
                            Me.cbo売上商品T.Top = .mintPosY

                            Me.lbl売上商品.Left = .mintPosX
                            Me.txt売上商品F.Left = .mintPosX + 152
                            Me.cbo売上商品F.Left = .mintPosX + 277
                            Me.lbl売上商品から.Left = .mintPosX + 297
                            Me.txt売上商品T.Left = .mintPosX + 320
                            Me.cbo売上商品T.Left = .mintPosX + 445

                            ' For example, mintPosY = 140 puts both product name labels at Top
                            ' 161, under the From box at +152 and the To box at +320.
                            Me.lbl売上商品F.Top = .mintPosY + 21
                            Me.lbl売上商品T.Top = .mintPosY + 21

                            Me.lbl売上商品F.Left = .mintPosX + 152
                            Me.lbl売上商品T.Left = .mintPosX + 320

                            Me.lbl売上商品F.Text = ""
                            Me.lbl売上商品T.Text = ""

                            Me.lbl売上商品.Visible = True
                            Me.txt売上商品F.Visible = True
                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上商品から.Visible = True
                                Me.txt売上商品T.Visible = True
                            End If
                            ' lbl売上商品F is shown whatever mintNoteFlag is. Only lbl売上商品T depends on
                            ' the check below.
                            Me.lbl売上商品F.Visible = True

                            If .mintNoteFlag <> 2 AndAlso .mintNoteFlag <> 1 Then
                                Me.lbl売上商品F.Visible = True

                                ' For example, mintNoteFlag = 3 with mintToTxtFlag = 1 shows
                                ' lbl売上商品T. mintNoteFlag = 1 leaves it at its earlier visibility.
                                If .mintToTxtFlag = 1 Then Me.lbl売上商品T.Visible = True
                            End If
                        End If

                    ' Sales amount has the plain ranged layout with no combos or name labels. It
                    ' is reached once gintMax項目 is at least 54, because 53 / 2 = 26.5 rounds to
                    ' 26.
                    Case 27
                        If .mintFlag = 1 Then    '売上金額
                            Me.lbl売上金額.Text = .mstrName

                            ' For example, mintIndex = 27 gives tab slots 53 and 54.
                            Me.txt売上金額F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上金額F.TabStop = .mintTabStop
                            Me.txt売上金額T.TabIndex = .mintIndex * 2
                            Me.txt売上金額T.TabStop = .mintTabStop

                            Me.txt売上金額F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上金額T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上金額F.MaxLength = .mintNnsMaxByte
                            Me.txt売上金額T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上金額.Top = .mintPosY
                            Me.txt売上金額F.Top = .mintPosY
                            Me.lbl売上金額から.Top = .mintPosY
                            Me.txt売上金額T.Top = .mintPosY

                            Me.lbl売上金額.Left = .mintPosX
                            Me.txt売上金額F.Left = .mintPosX + 152
                            Me.lbl売上金額から.Left = .mintPosX + 297
                            Me.txt売上金額T.Left = .mintPosX + 320

                            Me.lbl売上金額.Visible = True
                            Me.txt売上金額F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上金額から.Visible = True
                                Me.txt売上金額T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 Then
                                If .mintNoteFlag = 1 Then
                                ElseIf .mintToTxtFlag = 1 Then
                                End If
                            End If

                        End If

                    ' Sales count is reached once gintMax項目 is at least 59. Here rounding half to
                    ' even works upward: 59 / 2 = 29.5 rounds to 30, while 58 gives only 29.
                    Case 30
                        If .mintFlag = 1 Then    '売上回数
                            Me.lbl売上回数.Text = .mstrName

                            ' For example, mintIndex = 30 gives tab slots 59 and 60.
                            Me.txt売上回数F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上回数F.TabStop = .mintTabStop
                            Me.txt売上回数T.TabIndex = .mintIndex * 2
                            Me.txt売上回数T.TabStop = .mintTabStop

                            Me.txt売上回数F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上回数T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上回数F.MaxLength = .mintNnsMaxByte
                            Me.txt売上回数T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上回数.Top = .mintPosY
                            Me.txt売上回数F.Top = .mintPosY
                            Me.lbl売上回数から.Top = .mintPosY
                            Me.txt売上回数T.Top = .mintPosY

                            Me.lbl売上回数.Left = .mintPosX
                            Me.txt売上回数F.Left = .mintPosX + 152
                            Me.lbl売上回数から.Left = .mintPosX + 297
                            Me.txt売上回数T.Left = .mintPosX + 320

                            Me.lbl売上回数.Visible = True
                            Me.txt売上回数F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上回数から.Visible = True
                                Me.txt売上回数T.Visible = True
                            End If

                        End If

                    ' Points has the plain ranged layout. It is reached once gintMax項目 is at least
                    ' 55, since 55 / 2 = 27.5 rounds to 28.
                    Case 28
                        If .mintFlag = 1 Then    'ポイント
                            Me.lblポイント.Text = .mstrName

                            ' For example, mintIndex = 28 gives tab slots 55 and 56.
                            Me.txtポイントF.TabIndex = .mintIndex * 2 - 1
                            Me.txtポイントF.TabStop = .mintTabStop
                            Me.txtポイントT.TabIndex = .mintIndex * 2
                            Me.txtポイントT.TabStop = .mintTabStop

                            Me.txtポイントF.NnsMaxByte = .mintNnsMaxByte
                            Me.txtポイントT.NnsMaxByte = .mintNnsMaxByte
                            Me.txtポイントF.MaxLength = .mintNnsMaxByte
                            Me.txtポイントT.MaxLength = .mintNnsMaxByte

                            Me.lblポイント.Top = .mintPosY
                            Me.txtポイントF.Top = .mintPosY
                            Me.lblポイントから.Top = .mintPosY
                            Me.txtポイントT.Top = .mintPosY

                            Me.lblポイント.Left = .mintPosX
                            Me.txtポイントF.Left = .mintPosX + 152
                            Me.lblポイントから.Left = .mintPosX + 297
                            Me.txtポイントT.Left = .mintPosX + 320

                            Me.lblポイント.Visible = True
                            Me.txtポイントF.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lblポイントから.Visible = True
                                Me.txtポイントT.Visible = True
                            End If

                            If .mintNoteFlag <> 2 Then
                                If .mintNoteFlag = 1 Then
                                ElseIf .mintToTxtFlag = 1 Then
                                End If
                            End If

                        End If

                    ' Customer has the plain ranged layout. It is reached once gintMax項目 is at
                    ' least 62, because 61 / 2 = 30.5 rounds to 30.
                    Case 31
                        If .mintFlag = 1 Then    '顧客
                            Me.lbl顧客.Text = .mstrName

                            ' For example, mintIndex = 31 gives tab slots 61 and 62.
                            Me.txt顧客F.TabIndex = .mintIndex * 2 - 1
                            Me.txt顧客F.TabStop = .mintTabStop
                            Me.txt顧客T.TabIndex = .mintIndex * 2
                            Me.txt顧客T.TabStop = .mintTabStop

                            Me.txt顧客F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt顧客T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt顧客F.MaxLength = .mintNnsMaxByte
                            Me.txt顧客T.MaxLength = .mintNnsMaxByte

                            Me.lbl顧客.Top = .mintPosY
                            Me.txt顧客F.Top = .mintPosY
                            Me.lbl顧客から.Top = .mintPosY
                            Me.txt顧客T.Top = .mintPosY

                            Me.lbl顧客.Left = .mintPosX
                            Me.txt顧客F.Left = .mintPosX + 152
                            Me.lbl顧客から.Left = .mintPosX + 297
                            Me.txt顧客T.Left = .mintPosX + 320

                            Me.lbl顧客.Visible = True
                            Me.txt顧客F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl顧客から.Visible = True
                                Me.txt顧客T.Visible = True
                            End If

                        End If

                    ' Sales item number has name labels but no combos. It is reached once
                    ' gintMax項目 is at least 63, since 63 / 2 = 31.5 rounds to 32.
                    Case 32
                        If .mintFlag = 1 Then    '売上品番
                            Me.lbl売上品番.Text = .mstrName

                            Me.txt売上品番F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上品番F.TabStop = .mintTabStop
                            Me.txt売上品番T.TabIndex = .mintIndex * 2
                            Me.txt売上品番T.TabStop = .mintTabStop

                            Me.txt売上品番F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上品番T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上品番F.MaxLength = .mintNnsMaxByte
                            Me.txt売上品番T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上品番.Top = .mintPosY
                            Me.txt売上品番F.Top = .mintPosY
                            Me.lbl売上品番から.Top = .mintPosY
                            Me.txt売上品番T.Top = .mintPosY

                            Me.lbl売上品番.Left = .mintPosX
                            Me.txt売上品番F.Left = .mintPosX + 152
                            Me.lbl売上品番から.Left = .mintPosX + 297
                            Me.txt売上品番T.Left = .mintPosX + 320

                            ' For example, mintPosX = 10 and mintPosY = 160 put lbl売上品番F at Left
                            ' 162, Top 181, and lbl売上品番T at Left 330, Top 181.
                            Me.lbl売上品番F.Top = .mintPosY + 21
                            Me.lbl売上品番T.Top = .mintPosY + 21

                            Me.lbl売上品番F.Left = .mintPosX + 152
                            Me.lbl売上品番T.Left = .mintPosX + 320

                            Me.lbl売上品番F.Text = ""
                            Me.lbl売上品番T.Text = ""

                            Me.lbl売上品番.Visible = True
                            Me.txt売上品番F.Visible = True
                            ' lbl売上品番F is shown whatever mintNoteFlag is. lbl売上品番T needs
                            ' mintNoteFlag other than 1 and 2 and mintToTxtFlag = 1.
                            Me.lbl売上品番F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上品番から.Visible = True
                                Me.txt売上品番T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 AndAlso .mintNoteFlag <> 1 Then
                                Me.lbl売上品番F.Visible = True

                                ' For example, mintNoteFlag = 0 with mintToTxtFlag = 1 shows
                                ' lbl売上品番T. mintNoteFlag = 2 leaves it unchanged even though the
                                ' To box is shown.
                                If .mintToTxtFlag = 1 Then Me.lbl売上品番T.Visible = True
                            End If
                        End If

                    ' The issuing store has a single box, so only the odd tab slot mintIndex * 2 -
                    ' 1 is used and the even slot stays free.
                    Case 33
                        ' Issuing store is reached once gintMax項目 is at least 66, because 65 / 2 =
                        ' 32.5 rounds to 32. mintToTxtFlag and mintNoteFlag are not read for this
                        ' entry.
                        If .mintFlag = 1 Then    '発行店舗
                            Me.lbl発行店舗.Text = .mstrName

                            ' For example, mintIndex = 33 gives the single box tab slot 65 and
                            ' leaves 66 unassigned.
                            Me.txt発行店舗.TabIndex = .mintIndex * 2 - 1
                            Me.txt発行店舗.TabStop = .mintTabStop

                            Me.txt発行店舗.NnsMaxByte = .mintNnsMaxByte
                            Me.txt発行店舗.MaxLength = .mintNnsMaxByte

                            Me.lbl発行店舗.Top = .mintPosY
                            Me.txt発行店舗.Top = .mintPosY
                            Me.cbo発行店舗.Top = .mintPosY

                            Me.lbl発行店舗.Left = .mintPosX
                            Me.txt発行店舗.Left = .mintPosX + 152
                            ' The combo goes at +277, as on the ranged rows. With mintPosX = 10
                            ' the caption, box and combo land at Left 10, 162 and 287.
                            Me.cbo発行店舗.Left = .mintPosX + 277

                            ' The store-name label takes the +297 column on the field's own row,
                            ' where ranged fields put their から label, rather than a line below.
                            Me.lbl発行店舗名.Top = .mintPosY

                            Me.lbl発行店舗名.Left = .mintPosX + 297

                            Me.lbl発行店舗名.Text = ""

                            Me.lbl発行店舗.Visible = True
                            Me.txt発行店舗.Visible = True
                            Me.cbo発行店舗.Visible = True

                            ' The caption, box, combo and name label are all shown together.
                            ' Nothing here depends on a To flag, since there is no To side.
                            Me.lbl発行店舗名.Visible = True
                        End If

                    Case 35
                        ' Entry 35 fills the 売上単価 controls and the GrpBoxTax group.
                        If .mintFlag = 1 Then    '金額
                            Me.lbl売上単価.Text = .mstrName

                            ' For example, mintIndex = 35 gives tab slots 69 and 70.
                            Me.txt売上単価F.TabIndex = .mintIndex * 2 - 1
                            Me.txt売上単価F.TabStop = .mintTabStop
                            Me.txt売上単価T.TabIndex = .mintIndex * 2
                            Me.txt売上単価T.TabStop = .mintTabStop

                            Me.txt売上単価F.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上単価T.NnsMaxByte = .mintNnsMaxByte
                            Me.txt売上単価F.MaxLength = .mintNnsMaxByte
                            Me.txt売上単価T.MaxLength = .mintNnsMaxByte

                            Me.lbl売上単価.Top = .mintPosY
                            Me.txt売上単価F.Top = .mintPosY
                            Me.lbl売上単価から.Top = .mintPosY
                            Me.txt売上単価T.Top = .mintPosY

                            Me.lbl売上単価.Left = .mintPosX
                            Me.txt売上単価F.Left = .mintPosX + 152
                            Me.lbl売上単価から.Left = .mintPosX + 297
                            Me.txt売上単価T.Left = .mintPosX + 320

                            ' The unit-price caption and From box are turned on before the To
                            ' check. The GrpBoxTax group is placed after all of the row's own
                            ' controls.
                            Me.lbl売上単価.Visible = True
                            Me.txt売上単価F.Visible = True

                            If .mintToTxtFlag = 1 Then
                                Me.lbl売上単価から.Visible = True
                                Me.txt売上単価T.Visible = True
                            End If

                            If .mintNoteFlag <> 2 AndAlso .mintNoteFlag <> 1 Then

                                If .mintToTxtFlag = 1 Then
                                End If
                            End If

                            ' GrpBoxTax is placed relative to this row: 13 below mintPosY and 282
                            ' right of mintPosX. With mintPosX = 10 and mintPosY = 100 it lands at
                            ' left 292, top 113. It is shown only when entry 35 has mintFlag 1.
                            GrpBoxTax.Visible = True
                            GrpBoxTax.Top = .mintPosY + 13
                            GrpBoxTax.Left = .mintPosX + 282

                        End If
                End Select
            End With
        Next

        ' Radio settings always come from element 1. The group is shown and enabled only when its
        ' mintFlag is 1. Each radio is shown only when its own flag is True, and it then takes its
        ' text and position from the same entry.
        With gudtラジオボックス項目Data(1)
            ' When mintFlag is not 1, nothing in this block runs. The group box keeps its earlier
            ' Visible, Enabled and Text, and only the SetBounds below changes it.
            If .mintFlag = 1 Then
                Me.gbx対象範囲.Visible = True
                Me.gbx対象範囲.Enabled = True
                ' The caption is set before the radios are checked. With all three radio flags
                ' False, the group still shows its caption but no option is made visible by this
                ' routine.
                Me.gbx対象範囲.Text = .mstrGbxNm

                ' Each radio is moved only when shown. A hidden radio keeps the text and position
                ' it already had.
                If .mblnchkNm1Flag = True Then
                    ' For example, mintchkNm1_X = 10 and mintchkNm1_Y = 20 put rbn全対象 at Left 10,
                    ' Top 20.
                    Me.rbn全対象.Visible = True
                    Me.rbn全対象.Text = .mstrchkNm1
                    Me.rbn全対象.Top = .mintchkNm1_Y
                    Me.rbn全対象.Left = .mintchkNm1_X
                End If

                If .mblnchkNm2Flag = True Then
                    ' The three radios are handled independently, so any mix of them can be shown.
                    ' Checked is not set here, so the selected option stays as it was.
                    Me.rbn顧客のみ.Visible = True
                    Me.rbn顧客のみ.Text = .mstrchkNm2
                    Me.rbn顧客のみ.Top = .mintchkNm2_Y
                    Me.rbn顧客のみ.Left = .mintchkNm2_X
                End If

                If .mblnchkNm3Flag = True Then
                    ' The third radio is decided by mblnchkNm3Flag alone. Showing it needs neither
                    ' of the first two flags to be True.
                    Me.rbn売上のみ.Visible = True
                    Me.rbn売上のみ.Text = .mstrchkNm3
                    Me.rbn売上のみ.Top = .mintchkNm3_Y
                    Me.rbn売上のみ.Left = .mintchkNm3_X
                End If

            End If
        End With

        ' SetBounds runs whatever mintFlag is, so the group box is placed and sized even when it
        ' stays hidden. The arguments are X, Y, width, height, in that order.
        With gudtラジオボックス項目Data(1)
            '対象範囲：GroupBox
            Me.gbx対象範囲.SetBounds(.mintLocationX, .mintLocationY, .mintSizeWidth, .mintSizeHeight)
        End With

        '自由区分ﾏｽﾀ項目印字
        Me.ItemFreeKbn1.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No91, 0) & "*:"
        ' Free-category captions use codes 91 to 97 with sub-code 0, each followed by "*:". A
        ' Nothing result becomes an empty string under &, which leaves the caption as just "*:".
        Me.ItemFreeKbn2.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No92, 0) & "*:"
        ' All seven free-category captions use sub-code 0; only the FreeKbn member changes from
        ' line to line.
        Me.ItemFreeKbn3.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No93, 0) & "*:"
        Me.ItemFreeKbn4.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No94, 0) & "*:"
        Me.ItemFreeKbn5.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No95, 0) & "*:"
        Me.ItemFreeKbn6.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No96, 0) & "*:"
        Me.ItemFreeKbn7.ItemText = fncGetSName(FrmFreeSelection.FreeKbn.No97, 0) & "*:"

        ' Each Tag uses the FreeKbn member whose number matches the code in that control's
        ' caption: ItemFreeKbn1 goes with 91 and No91, through ItemFreeKbn7 with 97 and No97. The
        ' captions and tags must be changed together, or a control would show one category's name
        ' and carry another's tag.
        Me.ItemFreeKbn1.Tag = FrmFreeSelection.FreeKbn.No91
        ' Tag takes the FreeKbn member itself rather than the caption text. Each control stays
        ' tied to its category number even when its caption lookup yields only "*:".
        Me.ItemFreeKbn2.Tag = FrmFreeSelection.FreeKbn.No92
        Me.ItemFreeKbn3.Tag = FrmFreeSelection.FreeKbn.No93
        Me.ItemFreeKbn4.Tag = FrmFreeSelection.FreeKbn.No94
        Me.ItemFreeKbn5.Tag = FrmFreeSelection.FreeKbn.No95
        Me.ItemFreeKbn6.Tag = FrmFreeSelection.FreeKbn.No96
        Me.ItemFreeKbn7.Tag = FrmFreeSelection.FreeKbn.No97

        '保有者ﾏｽﾀ名称印字
        Me.ItemHoyu1.ItemText = fncGetSName(89, 1) & " :"
        ' Holder captions all use code 89, with sub-codes 1 to 16 taken in order, one per ItemHoyu
        ' control. Each ends in " :" rather than the "*:" of the free-category captions. ItemHoyu1
        ' on the line above uses sub-code 1.
        Me.ItemHoyu2.ItemText = fncGetSName(89, 2) & " :"
        ' ItemHoyuN takes sub-code N throughout, so adding a holder control means adding the next
        ' sub-code in the same pattern.
        Me.ItemHoyu3.ItemText = fncGetSName(89, 3) & " :"
        Me.ItemHoyu4.ItemText = fncGetSName(89, 4) & " :"
        Me.ItemHoyu5.ItemText = fncGetSName(89, 5) & " :"
        Me.ItemHoyu6.ItemText = fncGetSName(89, 6) & " :"
        Me.ItemHoyu7.ItemText = fncGetSName(89, 7) & " :"
        Me.ItemHoyu8.ItemText = fncGetSName(89, 8) & " :"
        Me.ItemHoyu9.ItemText = fncGetSName(89, 9) & " :"
        Me.ItemHoyu10.ItemText = fncGetSName(89, 10) & " :"
        Me.ItemHoyu11.ItemText = fncGetSName(89, 11) & " :"
        Me.ItemHoyu12.ItemText = fncGetSName(89, 12) & " :"
        Me.ItemHoyu13.ItemText = fncGetSName(89, 13) & " :"
        Me.ItemHoyu14.ItemText = fncGetSName(89, 14) & " :"
        Me.ItemHoyu15.ItemText = fncGetSName(89, 15) & " :"
        ' This is the last holder caption: sixteen controls for sub-codes 1 to 16. All of them are
        ' filled on every call, whatever the search-field settings above hold.
        Me.ItemHoyu16.ItemText = fncGetSName(89, 16) & " :"

    End Sub
End Class

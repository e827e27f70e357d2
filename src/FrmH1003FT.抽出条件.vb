' Copies the customer filter inputs on the form into the From/To fields of mudt抽出条件, one item at a
' time. Each item is read only when its entry in gudt項目Data has mintFlag = 1, so gudt項目Data must
' be set and the text boxes filled before sub抽出条件_顧客_Set is called. mintToTxtFlag on the same
' entry decides whether To comes from the item's T box or repeats the F box. Postal code text
' loses its hyphens and date text its slashes, while every other item is copied exactly as typed.
' Items whose flag is not 1 are never written, so they keep whatever mudt抽出条件 held before.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Extensibility.Data
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' 顧客ダイレクトメール発行一覧表印刷
''' </summary>
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

#Region "グローバルオブジェクト定義"

#End Region

#Region "画面項目制御"

    ''' <summary>
    ''' 顧客情報抽出条件項目制御
    ''' </summary>
    Private Sub sub抽出条件_顧客_Set()

        ' Entry 1 drives the postal code. Any mintFlag other than 1 skips the whole block, so
        ' neither its FromData nor its ToData is reset here.
        If gudt項目Data(1).mintFlag = 1 Then
            ' When mintToTxtFlag is 1, the range comes from the F and T boxes. Otherwise only the
            ' F box is read and the same value goes into both fields. Hyphens are removed either
            ' way, so "12-34" is stored as "1234".
            If gudt項目Data(1).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.郵便番号.FromData = Replace(Me.txt郵便番号F.Text, "-", "")
                'TO
                mudt抽出条件.郵便番号.ToData = Replace(Me.txt郵便番号T.Text, "-", "")
            Else
                'FROM
                mudt抽出条件.郵便番号.FromData = Replace(Me.txt郵便番号F.Text, "-", "")
                'TO
                mudt抽出条件.郵便番号.ToData = Replace(Me.txt郵便番号F.Text, "-", "")
            End If
        End If

        ' Entry 2 drives the joining store code. The text is copied without trimming or
        ' conversion.
        If gudt項目Data(2).mintFlag = 1 Then
            ' Same rule as the postal code: with mintToTxtFlag other than 1, the F text is stored
            ' as both the lower and the upper bound.
            If gudt項目Data(2).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.加入店舗.FromData = Me.txt加入店舗F.Text
                'TO
                mudt抽出条件.加入店舗.ToData = Me.txt加入店舗T.Text
            Else
                'FROM
                mudt抽出条件.加入店舗.FromData = Me.txt加入店舗F.Text
                'TO
                mudt抽出条件.加入店舗.ToData = Me.txt加入店舗F.Text
            End If
        End If

        ' Entry 3 drives the staff code. It is copied as typed.
        If gudt項目Data(3).mintFlag = 1 Then
            ' A single-box setting makes FromData equal ToData, giving a range of one value.
            If gudt項目Data(3).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.担当者.FromData = Me.txt担当者F.Text
                'TO
                mudt抽出条件.担当者.ToData = Me.txt担当者T.Text
            Else
                'FROM
                mudt抽出条件.担当者.FromData = Me.txt担当者F.Text
                'TO
                mudt抽出条件.担当者.ToData = Me.txt担当者F.Text
            End If
        End If

        ' Entry 4 drives the area code.
        If gudt項目Data(4).mintFlag = 1 Then
            If gudt項目Data(4).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.地区.FromData = Me.txt地区F.Text
                'TO
                mudt抽出条件.地区.ToData = Me.txt地区T.Text
            Else
                'FROM
                mudt抽出条件.地区.FromData = Me.txt地区F.Text
                'TO
                mudt抽出条件.地区.ToData = Me.txt地区F.Text
            End If
        End If

        ' Entry 5 drives the rank. It is read from txtランクF/T as plain text.
        If gudt項目Data(5).mintFlag = 1 Then
            If gudt項目Data(5).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.ランク.FromData = Me.txtランクF.Text
                'TO
                mudt抽出条件.ランク.ToData = Me.txtランクT.Text
            Else
                'FROM
                mudt抽出条件.ランク.FromData = Me.txtランクF.Text
                'TO
                mudt抽出条件.ランク.ToData = Me.txtランクF.Text
            End If
        End If

        ' Entry 6 drives the trading area.
        If gudt項目Data(6).mintFlag = 1 Then
            If gudt項目Data(6).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.商圏.FromData = Me.txt商圏F.Text
                'TO
                mudt抽出条件.商圏.ToData = Me.txt商圏T.Text
            Else
                'FROM
                mudt抽出条件.商圏.FromData = Me.txt商圏F.Text
                'TO
                mudt抽出条件.商圏.ToData = Me.txt商圏F.Text
            End If
        End If

        ' Entry 7 drives the extraction list.
        If gudt項目Data(7).mintFlag = 1 Then
            If gudt項目Data(7).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.抽出リスト.FromData = Me.txt抽出リストF.Text
                'TO
                mudt抽出条件.抽出リスト.ToData = Me.txt抽出リストT.Text
            Else
                'FROM
                mudt抽出条件.抽出リスト.FromData = Me.txt抽出リストF.Text
                'TO
                mudt抽出条件.抽出リスト.ToData = Me.txt抽出リストF.Text
            End If
        End If

        ' Entry 8 drives the birth month. It is kept as text, so no numeric range check is made
        ' here.
        If gudt項目Data(8).mintFlag = 1 Then
            If gudt項目Data(8).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.誕生月.FromData = Me.txt誕生月F.Text
                'TO
                mudt抽出条件.誕生月.ToData = Me.txt誕生月T.Text
            Else
                'FROM
                mudt抽出条件.誕生月.FromData = Me.txt誕生月F.Text
                'TO
                mudt抽出条件.誕生月.ToData = Me.txt誕生月F.Text
            End If
        End If

        ' Entry 9 drives gender.
        If gudt項目Data(9).mintFlag = 1 Then
            If gudt項目Data(9).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.性別.FromData = Me.txt性別F.Text
                'TO
                mudt抽出条件.性別.ToData = Me.txt性別T.Text
            Else
                'FROM
                mudt抽出条件.性別.FromData = Me.txt性別F.Text
                'TO
                mudt抽出条件.性別.ToData = Me.txt性別F.Text
            End If
        End If

        ' Entry 10 drives marital status.
        If gudt項目Data(10).mintFlag = 1 Then
            If gudt項目Data(10).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.結婚.FromData = Me.txt結婚F.Text
                'TO
                mudt抽出条件.結婚.ToData = Me.txt結婚T.Text
            Else
                'FROM
                mudt抽出条件.結婚.FromData = Me.txt結婚F.Text
                'TO
                mudt抽出条件.結婚.ToData = Me.txt結婚F.Text
            End If
        End If

        ' Entry 11 drives occupation.
        If gudt項目Data(11).mintFlag = 1 Then
            If gudt項目Data(11).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.職業.FromData = Me.txt職業F.Text
                'TO
                mudt抽出条件.職業.ToData = Me.txt職業T.Text
            Else
                'FROM
                mudt抽出条件.職業.FromData = Me.txt職業F.Text
                'TO
                mudt抽出条件.職業.ToData = Me.txt職業F.Text
            End If
        End If

        ' Entry 12 drives DM issue.
        If gudt項目Data(12).mintFlag = 1 Then
            If gudt項目Data(12).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.DM発行.FromData = Me.txtDM発行F.Text
                'TO
                mudt抽出条件.DM発行.ToData = Me.txtDM発行T.Text
            Else
                'FROM
                mudt抽出条件.DM発行.FromData = Me.txtDM発行F.Text
                'TO
                mudt抽出条件.DM発行.ToData = Me.txtDM発行F.Text
            End If
        End If

        ' Entry 13 drives the join date. Only slashes are removed and the text is not parsed, so
        ' input in "yyyy/mm/dd" form is stored as its digits alone.
        If gudt項目Data(13).mintFlag = 1 Then
            ' With mintToTxtFlag other than 1, the stripped F date becomes both bounds.
            If gudt項目Data(13).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.入会日付.FromData = Replace(Me.txt入会日付F.Text, "/", "")
                'TO
                mudt抽出条件.入会日付.ToData = Replace(Me.txt入会日付T.Text, "/", "")
            Else
                'FROM
                mudt抽出条件.入会日付.FromData = Replace(Me.txt入会日付F.Text, "/", "")
                'TO
                mudt抽出条件.入会日付.ToData = Replace(Me.txt入会日付F.Text, "/", "")
            End If
        End If

        ' Entry 14 drives the aggregation period. It is stripped of slashes the same way as the
        ' join date.
        If gudt項目Data(14).mintFlag = 1 Then
            If gudt項目Data(14).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.集計期間.FromData = Replace(Me.txt集計期間F.Text, "/", "")
                'TO
                mudt抽出条件.集計期間.ToData = Replace(Me.txt集計期間T.Text, "/", "")
            Else
                'FROM
                mudt抽出条件.集計期間.FromData = Replace(Me.txt集計期間F.Text, "/", "")
                'TO
                mudt抽出条件.集計期間.ToData = Replace(Me.txt集計期間F.Text, "/", "")
            End If
        End If

        ' Entry 15 drives the last visit date. Slashes are removed, so the stored text holds only
        ' what remains of the typed date.
        If gudt項目Data(15).mintFlag = 1 Then
            If gudt項目Data(15).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.最終来店日.FromData = Replace(Me.txt最終来店日F.Text, "/", "")
                'TO
                mudt抽出条件.最終来店日.ToData = Replace(Me.txt最終来店日T.Text, "/", "")
            Else
                'FROM
                mudt抽出条件.最終来店日.FromData = Replace(Me.txt最終来店日F.Text, "/", "")
                'TO
                mudt抽出条件.最終来店日.ToData = Replace(Me.txt最終来店日F.Text, "/", "")
            End If
        End If

        ' Entry 16 drives the purchase amount for the period. It is stored as the raw text, with
        ' no conversion to a number in this method.
        If gudt項目Data(16).mintFlag = 1 Then
            If gudt項目Data(16).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.期間買上額.FromData = Me.txt期間買上額F.Text
                'TO
                mudt抽出条件.期間買上額.ToData = Me.txt期間買上額T.Text
            Else
                'FROM
                mudt抽出条件.期間買上額.FromData = Me.txt期間買上額F.Text
                'TO
                mudt抽出条件.期間買上額.ToData = Me.txt期間買上額F.Text
            End If
        End If

        '2017/03/22 タスク No104 触れる「ポイント・有効日付・顧客番号」を追加 ----------START
        If gudt項目Data(28).mintFlag = 1 Then
            ' Entry 28 drives points. The entry numbers jump from 16 to 28, and the entries in
            ' between are not read by this method.
            If gudt項目Data(28).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.ポイント.FromData = Me.txtポイントF.Text
                'TO
                mudt抽出条件.ポイント.ToData = Me.txtポイントT.Text
            Else
                'FROM
                mudt抽出条件.ポイント.FromData = Me.txtポイントF.Text
                'TO
                mudt抽出条件.ポイント.ToData = Me.txtポイントF.Text
            End If
        End If

        ' Entry 29 drives the valid-until date. Slashes are stripped as for the other date items.
        If gudt項目Data(29).mintFlag = 1 Then
            ' A two-box setting takes the T box for ToData. Otherwise the stripped F date is
            ' repeated in ToData.
            If gudt項目Data(29).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.有効日付.FromData = Replace(Me.txt有効日付F.Text, "/", "")
                'TO
                mudt抽出条件.有効日付.ToData = Replace(Me.txt有効日付T.Text, "/", "")
            Else
                'FROM
                mudt抽出条件.有効日付.FromData = Replace(Me.txt有効日付F.Text, "/", "")
                'TO
                mudt抽出条件.有効日付.ToData = Replace(Me.txt有効日付F.Text, "/", "")
            End If
        End If

        ' Entry 31 drives the customer number. Entry 30 is not read by this method. The values
        ' come from txt顧客F and txt顧客T.
        If gudt項目Data(31).mintFlag = 1 Then
            ' In single-box mode, the customer number in txt顧客F becomes both bounds, so only that
            ' value fills the range.
            If gudt項目Data(31).mintToTxtFlag = 1 Then
                'FROM
                mudt抽出条件.顧客番号.FromData = Me.txt顧客F.Text
                'TO
                mudt抽出条件.顧客番号.ToData = Me.txt顧客T.Text
            Else
                'FROM
                mudt抽出条件.顧客番号.FromData = Me.txt顧客F.Text
                'TO
                mudt抽出条件.顧客番号.ToData = Me.txt顧客F.Text
            End If
        End If
        '2017/03/22 タスク No104 触れる「ポイント・有効日付・顧客番号」を追加 ----------END

    End Sub

#End Region

End Class

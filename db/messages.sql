-- Messages of table MSG read by clsCommDB.mclsCommDB.FncGET_MSG(a, b):
-- mstrMsg_1 = MSG1 of row a, mstrMsg_2 = MSG2 of row b. Loaded after schema.sql.
-- 18/45/46/47 build one confirmation: MSG1(18) CRLF MSG2(45) & count "000000" & MSG1(46) CRLF MSG2(47).
SET NAMES utf8mb4;

INSERT INTO MSG (NO, MSG1, MSG2) VALUES (15, '該当する顧客データがありません。', '抽出条件を確認してください。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (16, '開始＞終了です。範囲を正しく入力してください。', '範囲の指定が正しくありません。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (18, '抽出件数が1000件を超えています。', '表示に時間がかかる場合があります。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (20, 'ファイルの書込みでエラーが発生しました。', '出力先を確認してください。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (21, '処理を取消しました。', '処理を取消しました。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (22, 'ＰＤＦファイルの指定でエラーが発生しました。', '出力先を確認してください。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (23, 'ＣＳＶファイルの指定でエラーが発生しました。', '出力先を確認してください。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (26, 'ＣＳＶファイルを書込み中です。しばらくお待ちください。', 'ＣＳＶファイルを書込み中です。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (27, 'ＣＳＶファイルの書込みが終了しました。', 'ＣＳＶファイルの書込みが終了しました。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (29, 'ＰＤＦファイルを作成します。', 'ＰＤＦファイルを作成します。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (32, 'パスワードが違います。', 'もう一度入力してください。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (37, '抽出中です。しばらくお待ちください。', '抽出中です。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (45, '抽出件数：', '抽出件数：');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (46, '件です。', '件です。');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (47, '一覧を表示しますか？', '一覧を表示しますか？');
INSERT INTO MSG (NO, MSG1, MSG2) VALUES (90, '定義ファイルの読込みでエラーが発生しました。', '定義ファイルを確認してください。');

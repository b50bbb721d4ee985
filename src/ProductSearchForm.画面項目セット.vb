' Lays out a configurable search-condition screen from settings tables. The header title comes
' from entry 0 of gudt項目Data. Each entry from 1 through gintMax項目 is matched by index to one fixed
' group of controls: a caption label, a From text box, and for most rows a To text box, combo
' boxes, a range label and description labels. For an entry whose mintFlag is 1, that group gets
' its caption, tab order, input length, coordinates from one anchor point, and visibility. A
' radio-button group is then set up from entry 1 of gudtラジオボックス項目Data, so both tables must be
' filled before this runs.
Option Strict Off
Option Explicit On

Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    '   処理名  :   画面項目セット処理
    '   機能    :   初期表示用テキストボックスの生成　処理分割
    '----------------------------------------------------------------------
    Private Sub sub画面項目セット処理()

        'ヘッダータイトル表示
        gHeaderTitle = RTrim(gudt項目Data(0).mstrMemo1)


        '-----------------------------------
        ' 各コントロールのプロパティ変換
        '-----------------------------------

        For i = 1 To gintMax項目

            '条件
            Select Case i
                ' Index 1 drives the 店舗 row, which uses the fullest control set: a text box, a
                ' combo box and a description label on both the From and To sides, plus the range
                ' label. An index that matches no Case, including anything above 21, passes
                ' through the loop with no effect. Every Case below repeats the mintFlag test, so
                ' the table entry alone decides whether a row is touched.
                Case 1
                    ' Only the exact value 1 enables the row; 0, 2 or any other value skips the
                    ' whole block. Nothing in this routine hides or clears controls, so a skipped
                    ' row keeps whatever caption, position and visibility it already had.
                    If gudt項目Data(i).mintFlag = 1 Then

                        ' The caption is copied from mstrName without trimming, unlike the header
                        ' title, which goes through RTrim, so trailing spaces stored in the table
                        ' reach the label.
                        lbl店舗.Text = gudt項目Data(i).mstrName 'ラベル名称
                        ' Each row owns two consecutive tab slots: From gets mintIndex*2-1 and To
                        ' gets mintIndex*2, so for mintIndex 1 the From box is 1 and the To box is
                        ' 2. Rows with consecutive mintIndex values tab in unbroken order, From
                        ' before To. Duplicate mintIndex values give duplicate TabIndex values,
                        ' and a mintIndex of 0 gives -1, which the TabIndex setter rejects with an
                        ' exception.
                        txt店舗F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        ' mintTabStop is an integer assigned to the Boolean TabStop, which Option
                        ' Strict Off permits: 0 becomes False and any nonzero value becomes True.
                        ' The From and To boxes always share the same setting.
                        txt店舗F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt店舗T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt店舗T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        ' NnsMaxByte and the standard MaxLength receive the same number on both
                        ' boxes. A TextBox's MaxLength counts characters, so the character cap
                        ' equals the NnsMaxByte figure, and From and To always get identical
                        ' limits.
                        txt店舗F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt店舗F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt店舗T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt店舗T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl店舗.Top = gudt項目Data(i).mintPosY
                        ' Every control in the row takes mintPosY as its Top, so the whole row
                        ' sits on one line; only the description labels further down are shifted
                        ' vertically.
                        txt店舗F.Top = gudt項目Data(i).mintPosY
                        cbo店舗F.Top = gudt項目Data(i).mintPosY
                        lbl店舗から.Top = gudt項目Data(i).mintPosY
                        txt店舗T.Top = gudt項目Data(i).mintPosY
                        cbo店舗T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl店舗.Left = gudt項目Data(i).mintPosX
                        ' Left positions are fixed offsets from mintPosX: caption +0, From text
                        ' box +120, From combo +245, range label +265, To text box +288, To combo
                        ' +413. With mintPosX 24 that gives 24, 144, 269, 289, 312 and 437. The
                        ' offsets are constants, so widening a control in the designer does not
                        ' move its neighbours.
                        txt店舗F.Left = gudt項目Data(i).mintPosX + 120
                        cbo店舗F.Left = gudt項目Data(i).mintPosX + 245
                        lbl店舗から.Left = gudt項目Data(i).mintPosX + 265
                        txt店舗T.Left = gudt項目Data(i).mintPosX + 288
                        cbo店舗T.Left = gudt項目Data(i).mintPosX + 413

                        '各店舗情報
                        lbl店舗F.Top = gudt項目Data(i).mintPosY + 21
                        ' Description labels sit 21 below the row and share the Left of their text
                        ' box. With mintPosY 40 and mintPosX 24, the From label lands at Left 144,
                        ' Top 61 and the To label at Left 312, Top 61, each directly under its own
                        ' input.
                        lbl店舗T.Top = gudt項目Data(i).mintPosY + 21
                        lbl店舗F.Left = gudt項目Data(i).mintPosX + 120
                        lbl店舗T.Left = gudt項目Data(i).mintPosX + 288
                        ' Both description labels are emptied each time the row is laid out, and
                        ' nothing in this routine writes them again, so they stay blank until
                        ' other code fills them.
                        lbl店舗F.Text = Nothing
                        lbl店舗T.Text = Nothing

                        'Visible設定
                        lbl店舗.Visible = True
                        ' Once the row is enabled, the From side is always shown; only the To side
                        ' depends on a second flag.
                        txt店舗F.Visible = True
                        cbo店舗F.Visible = True
                        lbl店舗F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            ' The To side appears only when mintToTxtFlag is exactly 1. Its tab
                            ' index, tab stop, length and position were already set above
                            ' regardless of this flag, so with the flag off those controls are
                            ' configured but keep their previous visibility. A hidden control
                            ' cannot take focus, so its tab slot is passed over.
                            lbl店舗から.Visible = True
                            txt店舗T.Visible = True
                            cbo店舗T.Visible = True
                            lbl店舗T.Visible = True
                        End If

                    End If
                ' Index 2 drives the 部門 row, with the same full control set and offsets as the 店舗
                ' row; only the control names differ.
                Case 2
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl部門.Text = gudt項目Data(i).mstrName 'ラベル名称
                        ' For mintIndex 2 the From box gets tab slot 3 and the To box slot 4,
                        ' following straight on from a row with mintIndex 1.
                        txt部門F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt部門F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt部門T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt部門T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt部門F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt部門F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt部門T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt部門T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl部門.Top = gudt項目Data(i).mintPosY
                        txt部門F.Top = gudt項目Data(i).mintPosY
                        cbo部門F.Top = gudt項目Data(i).mintPosY
                        lbl部門から.Top = gudt項目Data(i).mintPosY
                        txt部門T.Top = gudt項目Data(i).mintPosY
                        cbo部門T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl部門.Left = gudt項目Data(i).mintPosX
                        txt部門F.Left = gudt項目Data(i).mintPosX + 120
                        ' Each combo box sits 125 to the right of its text box (+245 against +120,
                        ' +413 against +288), and the To group starts 168 right of the From group,
                        ' so both halves have the same internal spacing.
                        cbo部門F.Left = gudt項目Data(i).mintPosX + 245
                        lbl部門から.Left = gudt項目Data(i).mintPosX + 265
                        txt部門T.Left = gudt項目Data(i).mintPosX + 288
                        cbo部門T.Left = gudt項目Data(i).mintPosX + 413

                        '各部門情報
                        lbl部門F.Top = gudt項目Data(i).mintPosY + 21
                        lbl部門T.Top = gudt項目Data(i).mintPosY + 21
                        lbl部門F.Left = gudt項目Data(i).mintPosX + 120
                        lbl部門T.Left = gudt項目Data(i).mintPosX + 288
                        lbl部門F.Text = Nothing
                        lbl部門T.Text = Nothing

                        'Visible設定
                        lbl部門.Visible = True
                        txt部門F.Visible = True
                        cbo部門F.Visible = True
                        lbl部門F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl部門から.Visible = True
                            txt部門T.Visible = True
                            cbo部門T.Visible = True
                            lbl部門T.Visible = True
                        End If

                    End If
                ' Index 3 drives the 仕入 row, again with text boxes, combos and description labels
                ' on both sides.
                Case 3
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl仕入.Text = gudt項目Data(i).mstrName 'ラベル名称
                        ' A row given mintIndex 3 takes tab slots 5 and 6. Tab order follows
                        ' mintIndex from the table, not this Case index, so the table alone can
                        ' reorder tabbing between rows.
                        txt仕入F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt仕入F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt仕入T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt仕入T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt仕入F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt仕入F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt仕入T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt仕入T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl仕入.Top = gudt項目Data(i).mintPosY
                        txt仕入F.Top = gudt項目Data(i).mintPosY
                        cbo仕入F.Top = gudt項目Data(i).mintPosY
                        lbl仕入から.Top = gudt項目Data(i).mintPosY
                        txt仕入T.Top = gudt項目Data(i).mintPosY
                        cbo仕入T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl仕入.Left = gudt項目Data(i).mintPosX
                        txt仕入F.Left = gudt項目Data(i).mintPosX + 120
                        cbo仕入F.Left = gudt項目Data(i).mintPosX + 245
                        lbl仕入から.Left = gudt項目Data(i).mintPosX + 265
                        txt仕入T.Left = gudt項目Data(i).mintPosX + 288
                        ' With mintPosX 300 the To combo lands at Left 713, the right-most anchor
                        ' of any control in a full row, so anchors must leave room for that
                        ' combo's width.
                        cbo仕入T.Left = gudt項目Data(i).mintPosX + 413

                        '各仕入情報
                        lbl仕入F.Top = gudt項目Data(i).mintPosY + 21
                        lbl仕入T.Top = gudt項目Data(i).mintPosY + 21
                        lbl仕入F.Left = gudt項目Data(i).mintPosX + 120
                        lbl仕入T.Left = gudt項目Data(i).mintPosX + 288
                        lbl仕入F.Text = Nothing
                        lbl仕入T.Text = Nothing

                        'Visible設定
                        lbl仕入.Visible = True
                        txt仕入F.Visible = True
                        cbo仕入F.Visible = True
                        lbl仕入F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl仕入から.Visible = True
                            txt仕入T.Visible = True
                            cbo仕入T.Visible = True
                            lbl仕入T.Visible = True
                        End If

                    End If
                ' Index 4 drives the メーカ row with the full control set; it is separate from index
                ' 15, which drives the single-box メーカー名称 row.
                Case 4
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblメーカ.Text = gudt項目Data(i).mstrName 'ラベル名称
                        ' For mintIndex 10 this gives the From box slot 19 and the To box slot 20.
                        txtメーカF.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtメーカF.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtメーカT.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtメーカT.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtメーカF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtメーカF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtメーカT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtメーカT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblメーカ.Top = gudt項目Data(i).mintPosY
                        txtメーカF.Top = gudt項目Data(i).mintPosY
                        cboメーカF.Top = gudt項目Data(i).mintPosY
                        lblメーカから.Top = gudt項目Data(i).mintPosY
                        txtメーカT.Top = gudt項目Data(i).mintPosY
                        cboメーカT.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblメーカ.Left = gudt項目Data(i).mintPosX
                        txtメーカF.Left = gudt項目Data(i).mintPosX + 120
                        cboメーカF.Left = gudt項目Data(i).mintPosX + 245
                        lblメーカから.Left = gudt項目Data(i).mintPosX + 265
                        txtメーカT.Left = gudt項目Data(i).mintPosX + 288
                        cboメーカT.Left = gudt項目Data(i).mintPosX + 413

                        '各メーカー情報
                        lblメーカF.Top = gudt項目Data(i).mintPosY + 21
                        lblメーカT.Top = gudt項目Data(i).mintPosY + 21
                        lblメーカF.Left = gudt項目Data(i).mintPosX + 120
                        lblメーカT.Left = gudt項目Data(i).mintPosX + 288
                        lblメーカF.Text = Nothing
                        lblメーカT.Text = Nothing

                        'Visible設定
                        lblメーカ.Visible = True
                        txtメーカF.Visible = True
                        cboメーカF.Visible = True
                        lblメーカF.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblメーカから.Visible = True
                            txtメーカT.Visible = True
                            cboメーカT.Visible = True
                            lblメーカT.Visible = True
                        End If

                    End If
                ' This Case matches whatever value the enum member CL_JN10_DAI_01_CD holds rather
                ' than a literal. Select Case runs only the first Case that matches, so if that
                ' value equalled one of the literal indices above, this block would never be
                ' reached. It also runs only when the value lies within 1 to gintMax項目.
                Case enum項目Index.CL_JN10_DAI_01_CD
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblクラス.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtクラスF.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtクラスF.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtクラスT.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtクラスT.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtクラスF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtクラスF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtクラスT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtクラスT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblクラス.Top = gudt項目Data(i).mintPosY
                        txtクラスF.Top = gudt項目Data(i).mintPosY
                        cboクラスF.Top = gudt項目Data(i).mintPosY
                        lblクラスから.Top = gudt項目Data(i).mintPosY
                        txtクラスT.Top = gudt項目Data(i).mintPosY
                        cboクラスT.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblクラス.Left = gudt項目Data(i).mintPosX
                        txtクラスF.Left = gudt項目Data(i).mintPosX + 120
                        cboクラスF.Left = gudt項目Data(i).mintPosX + 245
                        lblクラスから.Left = gudt項目Data(i).mintPosX + 265
                        txtクラスT.Left = gudt項目Data(i).mintPosX + 288
                        cboクラスT.Left = gudt項目Data(i).mintPosX + 413

                        '各クラス情報
                        lblクラスF.Top = gudt項目Data(i).mintPosY + 21
                        lblクラスT.Top = gudt項目Data(i).mintPosY + 21
                        lblクラスF.Left = gudt項目Data(i).mintPosX + 120
                        lblクラスT.Left = gudt項目Data(i).mintPosX + 288
                        lblクラスF.Text = Nothing
                        lblクラスT.Text = Nothing

                        'Visible設定
                        lblクラス.Visible = True
                        txtクラスF.Visible = True
                        cboクラスF.Visible = True
                        lblクラスF.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblクラスから.Visible = True
                            txtクラスT.Visible = True
                            cboクラスT.Visible = True
                            lblクラスT.Visible = True
                        End If

                    End If
                ' Index 6 drives the レポート row, the first reduced layout: no combo boxes and no
                ' description labels, only the caption, the From and To text boxes and the range
                ' label. The text boxes keep the offsets of full rows, so columns still line up
                ' with rows that have combos.
                Case 6
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblレポート.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtレポートF.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtレポートF.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtレポートT.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtレポートT.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtレポートF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtレポートF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtレポートT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtレポートT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblレポート.Top = gudt項目Data(i).mintPosY
                        txtレポートF.Top = gudt項目Data(i).mintPosY
                        ' The range label stays at +265 although no combo sits at +245 to its
                        ' left, keeping its distance from the From box the same as in full rows.
                        lblレポートから.Top = gudt項目Data(i).mintPosY
                        txtレポートT.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblレポート.Left = gudt項目Data(i).mintPosX
                        txtレポートF.Left = gudt項目Data(i).mintPosX + 120
                        lblレポートから.Left = gudt項目Data(i).mintPosX + 265
                        txtレポートT.Left = gudt項目Data(i).mintPosX + 288

                        'Visible設定
                        lblレポート.Visible = True
                        ' Only the caption and the From box are shown here; this row has no
                        ' description labels to clear or show.
                        txtレポートF.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblレポートから.Visible = True
                            txtレポートT.Visible = True
                        End If

                    End If
                ' Index 7 drives the 商品 row, which has description labels under both text boxes
                ' but no combo boxes.
                Case 7
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl商品.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt商品F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt商品F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt商品T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt商品T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt商品F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt商品F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt商品T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt商品T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl商品.Top = gudt項目Data(i).mintPosY
                        txt商品F.Top = gudt項目Data(i).mintPosY
                        lbl商品から.Top = gudt項目Data(i).mintPosY
                        txt商品T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl商品.Left = gudt項目Data(i).mintPosX
                        txt商品F.Left = gudt項目Data(i).mintPosX + 120
                        lbl商品から.Left = gudt項目Data(i).mintPosX + 265
                        txt商品T.Left = gudt項目Data(i).mintPosX + 288

                        '各商品情報
                        lbl商品F.Top = gudt項目Data(i).mintPosY + 21
                        ' The description labels still sit 21 below and aligned with the text
                        ' boxes, as in rows that also have combos; for example, mintPosY 100 puts
                        ' them at Top 121.
                        lbl商品T.Top = gudt項目Data(i).mintPosY + 21
                        lbl商品F.Left = gudt項目Data(i).mintPosX + 120
                        lbl商品T.Left = gudt項目Data(i).mintPosX + 288
                        lbl商品F.Text = Nothing
                        lbl商品T.Text = Nothing

                        'Visible設定
                        lbl商品.Visible = True
                        txt商品F.Visible = True
                        ' The From description label is shown with the From box; its To
                        ' counterpart follows the To flag below.
                        lbl商品F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl商品から.Visible = True
                            txt商品T.Visible = True
                            lbl商品T.Visible = True
                        End If

                    End If
                ' Index 8 drives the 担当者 row, back to the full layout with combos and description
                ' labels on both sides.
                Case 8
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl担当者.Text = gudt項目Data(i).mstrName 'ラベル名称
                        ' For mintIndex 5 this gives From slot 9 and To slot 10.
                        txt担当者F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt担当者F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt担当者T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt担当者T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt担当者F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt担当者F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt担当者T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt担当者T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl担当者.Top = gudt項目Data(i).mintPosY
                        txt担当者F.Top = gudt項目Data(i).mintPosY
                        cbo担当者F.Top = gudt項目Data(i).mintPosY
                        lbl担当者から.Top = gudt項目Data(i).mintPosY
                        txt担当者T.Top = gudt項目Data(i).mintPosY
                        cbo担当者T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl担当者.Left = gudt項目Data(i).mintPosX
                        txt担当者F.Left = gudt項目Data(i).mintPosX + 120
                        cbo担当者F.Left = gudt項目Data(i).mintPosX + 245
                        lbl担当者から.Left = gudt項目Data(i).mintPosX + 265
                        txt担当者T.Left = gudt項目Data(i).mintPosX + 288
                        cbo担当者T.Left = gudt項目Data(i).mintPosX + 413

                        '各担当者情報
                        lbl担当者F.Top = gudt項目Data(i).mintPosY + 21
                        lbl担当者T.Top = gudt項目Data(i).mintPosY + 21
                        lbl担当者F.Left = gudt項目Data(i).mintPosX + 120
                        lbl担当者T.Left = gudt項目Data(i).mintPosX + 288
                        lbl担当者F.Text = Nothing
                        lbl担当者T.Text = Nothing


                        'Visible設定
                        lbl担当者.Visible = True
                        txt担当者F.Visible = True
                        cbo担当者F.Visible = True
                        lbl担当者F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl担当者から.Visible = True
                            txt担当者T.Visible = True
                            cbo担当者T.Visible = True
                            lbl担当者T.Visible = True
                        End If

                    End If
                ' Index 9 drives the 棚番号 row in the reduced layout: caption, two text boxes and
                ' the range label only.
                Case 9
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl棚番号.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt棚番号F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt棚番号F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt棚番号T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt棚番号T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt棚番号F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt棚番号F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt棚番号T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt棚番号T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl棚番号.Top = gudt項目Data(i).mintPosY
                        txt棚番号F.Top = gudt項目Data(i).mintPosY
                        lbl棚番号から.Top = gudt項目Data(i).mintPosY
                        txt棚番号T.Top = gudt項目Data(i).mintPosY


                        '位置設定（X）
                        lbl棚番号.Left = gudt項目Data(i).mintPosX
                        txt棚番号F.Left = gudt項目Data(i).mintPosX + 120
                        lbl棚番号から.Left = gudt項目Data(i).mintPosX + 265
                        ' With mintPosX 16 the Lefts come out as 16, 136, 281 and 304 for the
                        ' caption, From box, range label and To box.
                        txt棚番号T.Left = gudt項目Data(i).mintPosX + 288


                        'Visible設定
                        lbl棚番号.Visible = True
                        txt棚番号F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl棚番号から.Visible = True
                            txt棚番号T.Visible = True
                        End If

                    End If
                ' Index 10 drives the 登録日付 row, which has a combo box beside each text box but no
                ' description labels, so nothing here clears or places label text under it.
                Case 10
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl登録日付.Text = gudt項目Data(i).mstrName 'ラベル名称
                        ' For mintIndex 6 the From box takes slot 11 and the To box slot 12.
                        txt登録日付F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt登録日付F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt登録日付T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt登録日付T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt登録日付F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt登録日付F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt登録日付T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt登録日付T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl登録日付.Top = gudt項目Data(i).mintPosY
                        txt登録日付F.Top = gudt項目Data(i).mintPosY
                        cbo登録日付F.Top = gudt項目Data(i).mintPosY
                        lbl登録日付から.Top = gudt項目Data(i).mintPosY
                        txt登録日付T.Top = gudt項目Data(i).mintPosY
                        cbo登録日付T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl登録日付.Left = gudt項目Data(i).mintPosX
                        txt登録日付F.Left = gudt項目Data(i).mintPosX + 120
                        cbo登録日付F.Left = gudt項目Data(i).mintPosX + 245
                        lbl登録日付から.Left = gudt項目Data(i).mintPosX + 265
                        txt登録日付T.Left = gudt項目Data(i).mintPosX + 288
                        cbo登録日付T.Left = gudt項目Data(i).mintPosX + 413

                        'Visible設定
                        lbl登録日付.Visible = True
                        txt登録日付F.Visible = True
                        ' The From combo is shown with the From box; the To combo follows the To
                        ' flag below.
                        cbo登録日付F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl登録日付から.Visible = True
                            txt登録日付T.Visible = True
                            cbo登録日付T.Visible = True
                        End If

                    End If
                ' Index 11 drives the 最終売上 row with the same combo-but-no-description layout as
                ' index 10.
                Case 11
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl最終売上.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt最終売上F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt最終売上F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt最終売上T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt最終売上T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt最終売上F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt最終売上F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt最終売上T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt最終売上T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl最終売上.Top = gudt項目Data(i).mintPosY
                        txt最終売上F.Top = gudt項目Data(i).mintPosY
                        cbo最終売上F.Top = gudt項目Data(i).mintPosY
                        lbl最終売上から.Top = gudt項目Data(i).mintPosY
                        txt最終売上T.Top = gudt項目Data(i).mintPosY
                        cbo最終売上T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl最終売上.Left = gudt項目Data(i).mintPosX
                        txt最終売上F.Left = gudt項目Data(i).mintPosX + 120
                        cbo最終売上F.Left = gudt項目Data(i).mintPosX + 245
                        lbl最終売上から.Left = gudt項目Data(i).mintPosX + 265
                        txt最終売上T.Left = gudt項目Data(i).mintPosX + 288
                        ' With mintPosX 0 the row's Lefts come out as 0, 120, 245, 265, 288 and
                        ' 413, so those offsets are also the absolute positions.
                        cbo最終売上T.Left = gudt項目Data(i).mintPosX + 413

                        'Visible設定
                        lbl最終売上.Visible = True
                        txt最終売上F.Visible = True
                        cbo最終売上F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl最終売上から.Visible = True
                            txt最終売上T.Visible = True
                            cbo最終売上T.Visible = True
                        End If

                    End If
                ' Index 12 drives the 品番 row in the full layout.
                Case 12
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl品番.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt品番F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt品番F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt品番T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt品番T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt品番F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt品番F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt品番T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt品番T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl品番.Top = gudt項目Data(i).mintPosY
                        txt品番F.Top = gudt項目Data(i).mintPosY
                        cbo品番F.Top = gudt項目Data(i).mintPosY
                        lbl品番から.Top = gudt項目Data(i).mintPosY
                        txt品番T.Top = gudt項目Data(i).mintPosY
                        cbo品番T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl品番.Left = gudt項目Data(i).mintPosX
                        txt品番F.Left = gudt項目Data(i).mintPosX + 120
                        cbo品番F.Left = gudt項目Data(i).mintPosX + 245
                        lbl品番から.Left = gudt項目Data(i).mintPosX + 265
                        txt品番T.Left = gudt項目Data(i).mintPosX + 288
                        cbo品番T.Left = gudt項目Data(i).mintPosX + 413

                        '各品番情報
                        lbl品番F.Top = gudt項目Data(i).mintPosY + 21
                        lbl品番T.Top = gudt項目Data(i).mintPosY + 21
                        lbl品番F.Left = gudt項目Data(i).mintPosX + 120
                        lbl品番T.Left = gudt項目Data(i).mintPosX + 288
                        ' Both 品番 description labels are blanked here and shown only with their
                        ' text boxes, the To one only when the To flag is 1.
                        lbl品番F.Text = Nothing
                        lbl品番T.Text = Nothing


                        'Visible設定
                        lbl品番.Visible = True
                        txt品番F.Visible = True
                        cbo品番F.Visible = True
                        lbl品番F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl品番から.Visible = True
                            txt品番T.Visible = True
                            cbo品番T.Visible = True
                            lbl品番T.Visible = True
                        End If

                    End If
                ' Another Case matched through an enum member. The same first-match rule applies:
                ' its value must differ from every earlier Case and fall within the loop range for
                ' this block to run. The カラー row uses the full layout.
                Case enum項目Index.CL_JN14_DAI_03_CD
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblカラー.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtカラーF.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtカラーF.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtカラーT.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtカラーT.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtカラーF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtカラーF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtカラーT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtカラーT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblカラー.Top = gudt項目Data(i).mintPosY
                        txtカラーF.Top = gudt項目Data(i).mintPosY
                        cboカラーF.Top = gudt項目Data(i).mintPosY
                        lblカラーから.Top = gudt項目Data(i).mintPosY
                        txtカラーT.Top = gudt項目Data(i).mintPosY
                        cboカラーT.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblカラー.Left = gudt項目Data(i).mintPosX
                        txtカラーF.Left = gudt項目Data(i).mintPosX + 120
                        cboカラーF.Left = gudt項目Data(i).mintPosX + 245
                        lblカラーから.Left = gudt項目Data(i).mintPosX + 265
                        txtカラーT.Left = gudt項目Data(i).mintPosX + 288
                        cboカラーT.Left = gudt項目Data(i).mintPosX + 413

                        '各カラー情報
                        lblカラーF.Top = gudt項目Data(i).mintPosY + 21
                        lblカラーT.Top = gudt項目Data(i).mintPosY + 21
                        lblカラーF.Left = gudt項目Data(i).mintPosX + 120
                        lblカラーT.Left = gudt項目Data(i).mintPosX + 288
                        lblカラーF.Text = Nothing
                        lblカラーT.Text = Nothing

                        'Visible設定
                        lblカラー.Visible = True
                        txtカラーF.Visible = True
                        cboカラーF.Visible = True
                        lblカラーF.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblカラーから.Visible = True
                            txtカラーT.Visible = True
                            cboカラーT.Visible = True
                            lblカラーT.Visible = True
                        End If

                    End If
                ' Like the Case above, matched through an enum member; the サイズ row is also laid
                ' out in full.
                Case enum項目Index.CL_JN14_DAI_06_CD
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblサイズ.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtサイズF.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtサイズF.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtサイズT.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtサイズT.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtサイズF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtサイズF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtサイズT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtサイズT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblサイズ.Top = gudt項目Data(i).mintPosY
                        txtサイズF.Top = gudt項目Data(i).mintPosY
                        cboサイズF.Top = gudt項目Data(i).mintPosY
                        lblサイズから.Top = gudt項目Data(i).mintPosY
                        txtサイズT.Top = gudt項目Data(i).mintPosY
                        cboサイズT.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblサイズ.Left = gudt項目Data(i).mintPosX
                        txtサイズF.Left = gudt項目Data(i).mintPosX + 120
                        cboサイズF.Left = gudt項目Data(i).mintPosX + 245
                        lblサイズから.Left = gudt項目Data(i).mintPosX + 265
                        txtサイズT.Left = gudt項目Data(i).mintPosX + 288
                        cboサイズT.Left = gudt項目Data(i).mintPosX + 413

                        '各サイズ情報
                        lblサイズF.Top = gudt項目Data(i).mintPosY + 21
                        lblサイズT.Top = gudt項目Data(i).mintPosY + 21
                        lblサイズF.Left = gudt項目Data(i).mintPosX + 120
                        lblサイズT.Left = gudt項目Data(i).mintPosX + 288
                        lblサイズF.Text = Nothing
                        lblサイズT.Text = Nothing

                        'Visible設定
                        lblサイズ.Visible = True
                        txtサイズF.Visible = True
                        cboサイズF.Visible = True
                        lblサイズF.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblサイズから.Visible = True
                            txtサイズT.Visible = True
                            cboサイズT.Visible = True
                            lblサイズT.Visible = True
                        End If

                    End If
                ' Index 15 drives the メーカー名称 row, the only single-box row: it has no To box, range
                ' label or combo, and mintToTxtFlag is never read. It still uses the odd slot
                ' mintIndex*2-1, so for mintIndex 7 it takes tab index 13 and no control here
                ' takes 14.
                Case 15
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblメーカー名称.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtメーカー名称.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtメーカー名称.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtメーカー名称.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        ' As in the paired rows, one number sets both NnsMaxByte and the
                        ' character-based MaxLength.
                        txtメーカー名称.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblメーカー名称.Top = gudt項目Data(i).mintPosY
                        txtメーカー名称.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblメーカー名称.Left = gudt項目Data(i).mintPosX
                        ' Only two controls are placed: the caption at mintPosX and the text box
                        ' 120 to its right, matching the From column of every other row.
                        txtメーカー名称.Left = gudt項目Data(i).mintPosX + 120


                        'Visible設定
                        lblメーカー名称.Visible = True
                        txtメーカー名称.Visible = True
                    End If
                ' Index 16 drives the 速報在庫 row in the reduced layout, without combos or
                ' description labels.
                Case 16
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl速報在庫.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt速報在庫F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt速報在庫F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt速報在庫T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt速報在庫T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt速報在庫F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt速報在庫F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt速報在庫T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt速報在庫T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl速報在庫.Top = gudt項目Data(i).mintPosY
                        txt速報在庫F.Top = gudt項目Data(i).mintPosY
                        lbl速報在庫から.Top = gudt項目Data(i).mintPosY
                        txt速報在庫T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl速報在庫.Left = gudt項目Data(i).mintPosX
                        txt速報在庫F.Left = gudt項目Data(i).mintPosX + 120
                        lbl速報在庫から.Left = gudt項目Data(i).mintPosX + 265
                        txt速報在庫T.Left = gudt項目Data(i).mintPosX + 288

                        'Visible設定
                        lbl速報在庫.Visible = True
                        txt速報在庫F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl速報在庫から.Visible = True
                            txt速報在庫T.Visible = True
                        End If

                    End If
                ' Index 17 drives the 季節 row in the full layout.
                Case 17
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl季節.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt季節F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt季節F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt季節T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt季節T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt季節F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt季節F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt季節T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt季節T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl季節.Top = gudt項目Data(i).mintPosY
                        txt季節F.Top = gudt項目Data(i).mintPosY
                        cbo季節F.Top = gudt項目Data(i).mintPosY
                        lbl季節から.Top = gudt項目Data(i).mintPosY
                        txt季節T.Top = gudt項目Data(i).mintPosY
                        cbo季節T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl季節.Left = gudt項目Data(i).mintPosX
                        txt季節F.Left = gudt項目Data(i).mintPosX + 120
                        cbo季節F.Left = gudt項目Data(i).mintPosX + 245
                        lbl季節から.Left = gudt項目Data(i).mintPosX + 265
                        txt季節T.Left = gudt項目Data(i).mintPosX + 288
                        cbo季節T.Left = gudt項目Data(i).mintPosX + 413

                        '各季節情報
                        lbl季節F.Top = gudt項目Data(i).mintPosY + 21
                        lbl季節T.Top = gudt項目Data(i).mintPosY + 21
                        lbl季節F.Left = gudt項目Data(i).mintPosX + 120
                        lbl季節T.Left = gudt項目Data(i).mintPosX + 288
                        ' The 季節 description labels start blank here, as in the other full rows.
                        lbl季節F.Text = Nothing
                        lbl季節T.Text = Nothing

                        'Visible設定
                        lbl季節.Visible = True
                        txt季節F.Visible = True
                        cbo季節F.Visible = True
                        lbl季節F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl季節から.Visible = True
                            txt季節T.Visible = True
                            cbo季節T.Visible = True
                            lbl季節T.Visible = True
                        End If

                    End If
                ' Index 18 drives the カラー名称 row in the reduced layout; it is separate from the カラー
                ' row chosen by the enum-based Case.
                Case 18
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblカラー名称.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtカラー名称F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtカラー名称F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtカラー名称T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtカラー名称T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtカラー名称F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtカラー名称F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtカラー名称T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtカラー名称T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblカラー名称.Top = gudt項目Data(i).mintPosY
                        txtカラー名称F.Top = gudt項目Data(i).mintPosY
                        lblカラー名称から.Top = gudt項目Data(i).mintPosY
                        txtカラー名称T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblカラー名称.Left = gudt項目Data(i).mintPosX
                        txtカラー名称F.Left = gudt項目Data(i).mintPosX + 120
                        lblカラー名称から.Left = gudt項目Data(i).mintPosX + 265
                        txtカラー名称T.Left = gudt項目Data(i).mintPosX + 288

                        'Visible設定
                        lblカラー名称.Visible = True
                        txtカラー名称F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblカラー名称から.Visible = True
                            txtカラー名称T.Visible = True
                        End If

                    End If
                ' Index 19 drives the サイズ名称 row in the reduced layout.
                Case 19
                    If gudt項目Data(i).mintFlag = 1 Then

                        lblサイズ名称.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txtサイズ名称F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txtサイズ名称F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txtサイズ名称T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txtサイズ名称T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txtサイズ名称F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtサイズ名称F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtサイズ名称T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txtサイズ名称T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lblサイズ名称.Top = gudt項目Data(i).mintPosY
                        txtサイズ名称F.Top = gudt項目Data(i).mintPosY
                        lblサイズ名称から.Top = gudt項目Data(i).mintPosY
                        txtサイズ名称T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lblサイズ名称.Left = gudt項目Data(i).mintPosX
                        txtサイズ名称F.Left = gudt項目Data(i).mintPosX + 120
                        lblサイズ名称から.Left = gudt項目Data(i).mintPosX + 265
                        txtサイズ名称T.Left = gudt項目Data(i).mintPosX + 288

                        'Visible設定
                        lblサイズ名称.Visible = True
                        txtサイズ名称F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblサイズ名称から.Visible = True
                            txtサイズ名称T.Visible = True
                        End If

                    End If
                ' Index 20 drives the 免税区分 row in the full layout.
                Case 20
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl免税区分.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt免税区分F.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt免税区分F.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt免税区分T.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt免税区分T.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt免税区分F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt免税区分F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt免税区分T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt免税区分T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl免税区分.Top = gudt項目Data(i).mintPosY
                        ' All six row controls share this Top; with mintPosY 200 the description
                        ' labels set below land at 221.
                        txt免税区分F.Top = gudt項目Data(i).mintPosY
                        cbo免税区分F.Top = gudt項目Data(i).mintPosY
                        lbl免税区分から.Top = gudt項目Data(i).mintPosY
                        txt免税区分T.Top = gudt項目Data(i).mintPosY
                        cbo免税区分T.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl免税区分.Left = gudt項目Data(i).mintPosX
                        txt免税区分F.Left = gudt項目Data(i).mintPosX + 120
                        cbo免税区分F.Left = gudt項目Data(i).mintPosX + 245
                        lbl免税区分から.Left = gudt項目Data(i).mintPosX + 265
                        txt免税区分T.Left = gudt項目Data(i).mintPosX + 288
                        cbo免税区分T.Left = gudt項目Data(i).mintPosX + 413

                        '各免税区分情報
                        lbl免税区分F.Top = gudt項目Data(i).mintPosY + 21
                        lbl免税区分T.Top = gudt項目Data(i).mintPosY + 21
                        lbl免税区分F.Left = gudt項目Data(i).mintPosX + 120
                        lbl免税区分T.Left = gudt項目Data(i).mintPosX + 288
                        lbl免税区分F.Text = Nothing
                        lbl免税区分T.Text = Nothing

                        'Visible設定
                        lbl免税区分.Visible = True
                        txt免税区分F.Visible = True
                        cbo免税区分F.Visible = True
                        lbl免税区分F.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl免税区分から.Visible = True
                            txt免税区分T.Visible = True
                            cbo免税区分T.Visible = True
                            lbl免税区分T.Visible = True
                        End If

                    End If
                ' Index 21 drives the 発注タイプ row in the reduced layout and is the highest literal
                ' index handled. If gintMax項目 is larger, the extra indices pass through with no
                ' effect; if it is smaller, rows with higher indices are never laid out.
                Case 21
                    If gudt項目Data(i).mintFlag = 1 Then

                        lbl発注タイプ.Text = gudt項目Data(i).mstrName 'ラベル名称
                        txt発注タイプF.TabIndex = (gudt項目Data(i).mintIndex * 2) - 1 'タブIndex（Ｆ）
                        txt発注タイプF.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｆ）
                        txt発注タイプT.TabIndex = (gudt項目Data(i).mintIndex * 2) 'タブIndex（Ｔ）
                        txt発注タイプT.TabStop = gudt項目Data(i).mintTabStop 'タブ移動（Ｔ）
                        txt発注タイプF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt発注タイプF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt発注タイプT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte '最大入力バイト数
                        txt発注タイプT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        '位置設定（Y）
                        lbl発注タイプ.Top = gudt項目Data(i).mintPosY
                        txt発注タイプF.Top = gudt項目Data(i).mintPosY
                        lbl発注タイプから.Top = gudt項目Data(i).mintPosY
                        txt発注タイプT.Top = gudt項目Data(i).mintPosY

                        '位置設定（X）
                        lbl発注タイプ.Left = gudt項目Data(i).mintPosX
                        txt発注タイプF.Left = gudt項目Data(i).mintPosX + 120
                        lbl発注タイプから.Left = gudt項目Data(i).mintPosX + 265
                        txt発注タイプT.Left = gudt項目Data(i).mintPosX + 288

                        'Visible設定
                        lbl発注タイプ.Visible = True
                        txt発注タイプF.Visible = True

                        'Toがtxtの場合
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl発注タイプから.Visible = True
                            txt発注タイプT.Visible = True
                        End If

                    End If
            End Select

        Next

        'ラジオボタン表示設定
        With gudtラジオボックス項目Data(1)
            ' Only entry 1 of the radio table is used. When its mintFlag is 1, the group box is
            ' shown, enabled and captioned, and each radio button is checked in turn. Otherwise
            ' nothing inside this If runs, but the SetBounds call after it still moves and resizes
            ' the group box from the same entry.
            If .mintFlag = 1 Then
                ' Visible and Enabled are both forced on; no path here turns either off, so when
                ' mintFlag is not 1 the group box keeps whatever state it already had.
                gbx対象範囲.Visible = True
                gbx対象範囲.Enabled = True
                ' The caption is taken from mstrGbxNm as stored, with no trimming.
                gbx対象範囲.Text = .mstrGbxNm

                ' Each button has its own Boolean flag, so any combination of buttons, including
                ' none, can be shown. A button whose flag is False is left untouched, caption and
                ' position included.
                If .mblnchkNm1Flag = True Then
                    rbn商品売上.Visible = True
                    rbn商品売上.Text = .mstrchkNm1
                    ' Radio button coordinates come straight from the table, with no offset added
                    ' as in the condition rows, and are measured within the button's parent
                    ' control.
                    rbn商品売上.Top = .mintchkNm1_Y
                    rbn商品売上.Left = .mintchkNm1_X
                End If
                If .mblnchkNm2Flag = True Then
                    ' The second button follows the same pattern, using the Nm2 fields of the same
                    ' entry.
                    rbn商品のみ.Visible = True
                    rbn商品のみ.Text = .mstrchkNm2
                    rbn商品のみ.Top = .mintchkNm2_Y
                    rbn商品のみ.Left = .mintchkNm2_X
                End If
                If .mblnchkNm3Flag = True Then
                    ' The third button uses the Nm3 fields. This routine sets no Checked state on
                    ' any button, so which one starts selected is decided elsewhere.
                    rbn売上のみ.Visible = True
                    rbn売上のみ.Text = .mstrchkNm3
                    rbn売上のみ.Top = .mintchkNm3_Y
                    rbn売上のみ.Left = .mintchkNm3_X
                End If
            End If

            'グループボックスの位置・サイズ設定
            gbx対象範囲.SetBounds(.mintLocationX, .mintLocationY, .mintSizeWidth, .mintSizeHeight)
        End With

    End Sub 'sub画面項目セット処理

End Class

''' <summary>
''' Builds SQL text for the warehouse screens: the material master, warehouse zones, the stock
''' ledger and its summary, receiving against purchase lines, and shipping against sales lines. Each
''' Sub reads its inputs from form controls or from shared variables such as PA, PA2–PA20, NU1, NU2,
''' BL1, DTP, DTP1 and DTP2. It calls ConnOpen, writes the finished statement into the shared SQL1,
''' then passes it to CmdSet_For_DGV for queries or CmdSet_For_dr for commands. Callers must
''' therefore set those shared variables before the call, because every value is read when the
''' string is built. SQL2 and SQL3 are shared scratch fragments holding optional WHERE text, and
''' every user value is run through SqlText before it is put inside a quoted literal.
''' </summary>
Module SQL_倉儲系統管理
#Region "物料檔案"
    '修改物料清單
    Friend Sub SQL_物料檔案_清單()

        ' Which filter is built depends on whether the search box and the supplier combo are
        ' empty. The search text that goes into the SQL comes from the shared PA, not from the box
        ' itself. If both are empty, SQL2 is blank and every material is listed.
        ConnOpen()
        If 物料檔案.查詢_tb.Text = "" Then
            If 物料檔案.供應商編碼_cb.Text = "" Then
                SQL2 = ""
            Else
                SQL2 = " WHERE 物料資料庫.供應商編號 LIKE '" & SqlText(物料檔案.供應商編碼_cb.Text) & "' "
            End If
        Else
            If 物料檔案.供應商編碼_cb.Text = "" Then
                ' 料號 is a prefix match and 品名 is a substring match. For example, PA = "AB" matches
                ' part number AB001 and any name that contains AB.
                SQL2 = " WHERE (物料資料庫.料號 LIKE N'" & SqlText(PA) & "%' OR 物料資料庫.品名 LIKE N'%" & SqlText(PA) & "%') "
            Else
                SQL2 = " WHERE (物料資料庫.供應商編號 LIKE '" & SqlText(物料檔案.供應商編碼_cb.Text) & "') AND (物料資料庫.料號 LIKE N'" & SqlText(PA) & "%' OR 物料資料庫.品名 LIKE N'%" & SqlText(PA) & "%') "
            End If
        End If
        ' The LEFT JOIN to 系統選擇按鈕 keeps materials that have no button row. In that case 刪除 comes
        ' back NULL.
        SQL1 = "SELECT 物料資料庫.料號, 物料資料庫.供應商編號 AS 供應商, 物料資料庫.成本, 物料資料庫.品名, 物料資料庫.最低庫存量, 物料資料庫.停用, 物料資料庫.是否有圖 AS 圖片, 系統選擇按鈕.選擇 AS 刪除
                FROM   物料資料庫 LEFT OUTER JOIN 系統選擇按鈕 ON 物料資料庫.料號 = 系統選擇按鈕.按鈕
                " & SQL2 & "
                ORDER BY 物料資料庫.料號"
        CmdSet_For_DGV()

    End Sub
    '物料檔案_修改圖片
    Friend Sub SQL_物料檔案_圖片修改()

        ConnOpen()
        ' The file path is built from FTP物理位置, AA(1), a backslash and only the file name taken
        ' from the text box. OPENROWSET BULK reads this path on the database server's side.
        ' SINGLE_BLOB returns the file as one BULKCOLUMN value, which is stored in 圖片 while 是否有圖
        ' is set to '1'.
        SQL1 = "UPDATE 物料資料庫 SET 是否有圖 = N'1', 圖片 = BULKCOLUMN FROM OPENROWSET ( BULK '" & SqlText(FTP物理位置) & SqlText(AA(1)) & "\" & SqlText(IO.Path.GetFileName(物料檔案.檔案名稱_tb.Text)) & "', SINGLE_BLOB) AS EMPLOYEEPICTURE 
                WHERE (料號 LIKE '" & SqlText(物料檔案.料號_tb.Text) & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_物料圖庫_圖片下載()

        ConnOpen()
        ' The LIKE has no wildcard, so it matches the part number exactly unless the value itself
        ' contains % or _.
        SQL1 = "SELECT 圖片 FROM 物料資料庫 WHERE 料號 LIKE N'" & SqlText(物料檔案.料號_tb.Text) & "'"
        CmdSet_For_DGV()

    End Sub
    '物料檔案_自動編號_料號
    Friend Sub SQL_物料檔案_料號_最後一筆資料()

        ConnOpen()
        ' Finds the highest existing part number that starts with the supplier code, so the caller
        ' can derive the next number. Numbers containing Z are skipped. Ordering is by string, so
        ' for A010003, A010010 and A01Z001 this returns A010010.
        SQL1 = "SELECT TOP (1) 料號 FROM 物料資料庫 WHERE (料號 LIKE N'" & SqlText(物料檔案.供應商編碼_cb.Text) & "%') AND (料號 NOT LIKE N'%Z%') ORDER BY 料號 DESC"
        CmdSet_For_dr()

    End Sub
    '新增資料
    Friend Sub SQL_物料檔案_新增()

        ConnOpen()
        ' Creates only the key fields. Cost, minimum stock and the flags start at '0' and the name
        ' starts empty, to be filled in later by SQL_物料檔案_修改.
        SQL1 = "INSERT INTO 物料資料庫 (料號, 供應商編號, 成本, 品名, 停用, 是否有圖, 最低庫存量) 
                VALUES (N'" & SqlText(物料檔案.料號_tb.Text) & "', N'" & SqlText(物料檔案.供應商編碼_cb.Text) & "', N'0', N'', N'0', N'0', N'0')"
        CmdSet_For_dr()

    End Sub
    '修改資料
    Friend Sub SQL_物料檔案_修改()

        ConnOpen()
        ' Values come from the shared NU1 (cost), PA1 (name), BL1 (disabled), NU2 (minimum stock)
        ' and PA2 (key). CStr on a Boolean gives "True" or "False".
        SQL1 = "UPDATE 物料資料庫 SET 成本 = N'" & SqlText(CStr(NU1)) & "', 品名 = N'" & SqlText(PA1) & "', 停用 = N'" & SqlText(CStr(BL1)) & "', 最低庫存量 = N'" & SqlText(CStr(NU2)) & "' WHERE (料號 = N'" & SqlText(PA2) & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_物料檔案_刪除()

        ConnOpen()
        ' Deletes by the part number in PA20 and touches no ledger or sales rows.
        SQL1 = "DELETE 物料資料庫 WHERE (料號 = N'" & SqlText(PA20) & "')"
        CmdSet_For_dr()

    End Sub
#End Region
#Region "倉儲分區控制表"
    Friend Sub SQL_倉儲分區控制表_清單()

        ConnOpen()
        ' Sorts by level and then by number, so zones at the same level appear together.
        SQL1 = "SELECT 倉級, 倉名編號, 倉名 FROM 倉儲分區控制表 ORDER BY 倉級, 倉名編號"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_倉儲分區控制表_最後一筆()

        ConnOpen()
        ' Returns the highest 倉名編號 by string order, which is used as the base for numbering a new
        ' zone. If the table is empty, no row is returned.
        SQL1 = "SELECT TOP(1) 倉名編號 FROM 倉儲分區控制表 ORDER BY 倉名編號 DESC"
        CmdSet_For_dr()

    End Sub
    '搜尋-倉名-完全等於的關鍵字
    Friend Sub SQL_倉儲分區控制表_倉名查詢()

        ConnOpen()
        ' Looks up a zone by its exact name. A returned row means the name is already used.
        SQL1 = "SELECT 倉名編號 FROM 倉儲分區控制表 WHERE 倉名 LIKE N'" & SqlText(倉儲分區控制表.倉名_tb.Text) & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_倉儲分區控制表_不重複查詢()

        ConnOpen()
        ' All three fields must match. A row is returned only when the same level, number and name
        ' already exist together.
        SQL1 = "SELECT 倉名編號 FROM 倉儲分區控制表 
                WHERE 倉級 LIKE N'" & SqlText(倉儲分區控制表.倉級_tb.Text) & "' AND 倉名編號 LIKE N'" & SqlText(倉儲分區控制表.倉名編號_tb.Text) & "' AND 倉名 LIKE N'" & SqlText(倉儲分區控制表.倉名_tb.Text) & "'"
        CmdSet_For_dr()

    End Sub
    '新增
    Friend Sub SQL_倉儲分區控制表_新增()

        ConnOpen()
        ' Inserts the three text-box values as given. Duplicates are expected to be checked first
        ' with SQL_倉儲分區控制表_不重複查詢.
        SQL1 = "INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'" & SqlText(倉儲分區控制表.倉級_tb.Text) & "',N'" & SqlText(倉儲分區控制表.倉名編號_tb.Text) & "',N'" & SqlText(倉儲分區控制表.倉名_tb.Text) & "')"
        CmdSet_For_dr()

    End Sub
    '修改
    Friend Sub SQL_倉儲分區控制表_修改()

        ConnOpen()
        ' Only the name can change. Level and number together identify the row.
        SQL1 = "UPDATE 倉儲分區控制表 SET 倉名 = N'" & SqlText(倉儲分區控制表.倉名_tb.Text) & "' 
                WHERE (倉級 LIKE N'" & SqlText(倉儲分區控制表.倉級_tb.Text) & "' AND 倉名編號 LIKE N'" & SqlText(倉儲分區控制表.倉名編號_tb.Text) & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_倉儲分區控制表_刪除()

        ConnOpen()
        ' All three fields must match, so a row is not deleted if the name box has been edited
        ' since the row was loaded.
        SQL1 = "DELETE FROM 倉儲分區控制表 
                WHERE 倉級 LIKE N'" & SqlText(倉儲分區控制表.倉級_tb.Text) & "' AND 倉名編號 LIKE N'" & SqlText(倉儲分區控制表.倉名編號_tb.Text) & "' AND 倉名 LIKE N'" & SqlText(倉儲分區控制表.倉名_tb.Text) & "'"
        CmdSet_For_dr()

    End Sub
#End Region
#Region "倉儲控制表"
    ''' <summary>
    ''' The checkbox adds a condition that hides rows whose booked stock is exactly zero.
    ''' </summary>
    Friend Sub SQL_倉儲控制表_控制表()
        '不顯示歸零
        If 倉儲控制表.不顯示歸零_ch.Checked = True Then
            SQL3 = " AND (RR.庫存 <> 0)"
        Else
            SQL3 = ""
        End If

        ' The four branches cover every combination of the warehouse and status combos being empty
        ' or filled, so SQL2 is always assigned. SQL3 is placed right after the base condition so
        ' it applies in every branch.
        If 倉儲控制表.指定倉庫_cb.Text = "" And 倉儲控制表.倉儲狀態_cb.Text = "" Then
            SQL2 = " WHERE (BB.訂製 IS NOT NULL)" & SQL3
        ElseIf 倉儲控制表.指定倉庫_cb.Text <> "" And 倉儲控制表.倉儲狀態_cb.Text = "" Then
            ' The warehouse text is matched against three zone names: the one for booked stock
            ' (倉儲分區控制表, via RR), pending-in (_4, via QQ) and pending-out (_5, via WW). A row
            ' appears if any of the three contains the text.
            SQL2 = " WHERE (BB.訂製 IS NOT NULL) " & SQL3 & " AND ((倉儲分區控制表.倉名 Like N'%" & SqlText(倉儲控制表.指定倉庫_cb.Text) & "%') 
                                                               OR (倉儲分區控制表_4.倉名 Like N'%" & SqlText(倉儲控制表.指定倉庫_cb.Text) & "%') 
                                                               OR (倉儲分區控制表_5.倉名 Like N'%" & SqlText(倉儲控制表.指定倉庫_cb.Text) & "%')) "
        ElseIf 倉儲控制表.指定倉庫_cb.Text = "" And 倉儲控制表.倉儲狀態_cb.Text <> "" Then
            SQL2 = " WHERE (BB.訂製 IS NOT NULL) " & SQL3 & " AND (BB.狀態 LIKE N'%" & SqlText(倉儲控制表.倉儲狀態_cb.Text) & "%')"
        ElseIf 倉儲控制表.指定倉庫_cb.Text <> "" And 倉儲控制表.倉儲狀態_cb.Text <> "" Then
            SQL2 = " WHERE (BB.訂製 IS NOT NULL) " & SQL3 & " AND ((倉儲分區控制表.倉名 Like N'%" & SqlText(倉儲控制表.指定倉庫_cb.Text) & "%') 
                                                                OR (倉儲分區控制表_4.倉名 Like N'%" & SqlText(倉儲控制表.指定倉庫_cb.Text) & "%') 
                                                                OR (倉儲分區控制表_5.倉名 Like N'%" & SqlText(倉儲控制表.指定倉庫_cb.Text) & "%')) AND (BB.狀態 LIKE N'%" & SqlText(倉儲控制表.倉儲狀態_cb.Text) & "%')"
        End If

        ConnOpen()
        ' BB gives one row per material and status/customization pair, taken from non-voided
        ' ledger rows. RR is booked stock, meaning 入庫 minus 出庫 over rows whose 倉庫作業 is filled. QQ
        ' and WW add up pending 入庫 and 出庫 over rows whose 倉庫作業 is still empty. For example, booked
        ' 10 in and 3 out plus 5 not yet booked in gives 庫存 7, 未入庫 5 and 可領用 7. Because 訂製 comes
        ' through AA, materials with no ledger rows have a NULL 訂製 and are removed by the base
        ' filter.
        SQL1 = "SELECT      RR.倉名, BB.料號, BB.供應商, BB.品名, BB.訂製, BB.狀態, RR.庫存, WW.未出庫, QQ.未入庫, RR.庫存 AS 可領用, 
                            BB.最低庫存量, 系統比例用空白圖片.圖片 AS 庫存比例, BB.圖片, 倉儲分區控制表.倉名 AS 倉名1, 
                            倉儲分區控制表_4.倉名 AS 倉名2, 倉儲分區控制表_5.倉名 AS 倉名3, BB.物料狀態
                FROM              系統比例用空白圖片 RIGHT OUTER JOIN
                            倉儲分區控制表 AS 倉儲分區控制表_4 INNER JOIN
                                (SELECT          SUM(倉儲明細表_1.入庫) AS 未入庫, 倉儲明細表_1.料號, 倉儲分區控制表_1.倉名編號, 
                                                              倉儲明細表_1.物料狀態, 倉儲明細表_1.訂製狀態
                                  FROM               倉儲明細表 AS 倉儲明細表_1 LEFT OUTER JOIN
                                                              倉儲分區控制表 AS 倉儲分區控制表_1 ON 
                                                              倉儲明細表_1.倉名編號 = 倉儲分區控制表_1.倉名編號
                                  WHERE           (倉儲明細表_1.倉庫作業 LIKE '') AND (倉儲明細表_1.審核人 NOT LIKE N'作廢%') AND 
                                                              (倉儲明細表_1.入庫 <> 0)
                                  GROUP BY    倉儲明細表_1.料號, 倉儲分區控制表_1.倉名編號, 倉儲明細表_1.物料狀態, 倉儲明細表_1.訂製狀態) 
                            AS QQ ON 倉儲分區控制表_4.倉名編號 = QQ.倉名編號 RIGHT OUTER JOIN
                            倉儲分區控制表 AS 倉儲分區控制表_5 INNER JOIN
                                (SELECT          SUM(倉儲明細表_2.出庫) AS 未出庫, 倉儲明細表_2.料號, 倉儲分區控制表_2.倉名編號, 
                                                              倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態
                                  FROM               倉儲明細表 AS 倉儲明細表_2 LEFT OUTER JOIN
                                                              倉儲分區控制表 AS 倉儲分區控制表_2 ON 
                                                              倉儲明細表_2.倉名編號 = 倉儲分區控制表_2.倉名編號
                                  WHERE           (倉儲明細表_2.倉庫作業 LIKE '') AND (倉儲明細表_2.審核人 NOT LIKE N'作廢%') AND 
                                                              (倉儲明細表_2.出庫 <> 0)
                                  GROUP BY    倉儲明細表_2.料號, 倉儲分區控制表_2.倉名編號, 倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態) 
                            AS WW ON 倉儲分區控制表_5.倉名編號 = WW.倉名編號 RIGHT OUTER JOIN
                                (SELECT          供應商資料表.編號, 物料資料庫.料號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.品名, 
                                                              物料訂製狀態.訂製, 倉儲狀態.狀態, AA.物料狀態, AA.訂製狀態, 物料資料庫.是否有圖 AS 圖片, 
                                                              物料資料庫.最低庫存量, 物料資料庫.進度條用空白
                                  FROM               物料訂製狀態 RIGHT OUTER JOIN
                                                              倉儲狀態 RIGHT OUTER JOIN
                                                                  (SELECT          料號, 物料狀態, 訂製狀態
                                                                    FROM               倉儲明細表
                                                                    WHERE           (審核人 NOT LIKE '作廢%')
                                                                    GROUP BY    料號, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態) AS AA ON 
                                                              倉儲狀態.編碼 = AA.物料狀態 ON 物料訂製狀態.編碼 = AA.訂製狀態 RIGHT OUTER JOIN
                                                              供應商資料表 RIGHT OUTER JOIN
                                                              物料資料庫 ON 供應商資料表.編號 = 物料資料庫.供應商編號 ON AA.料號 = 物料資料庫.料號
                                  GROUP BY    供應商資料表.編號, 物料資料庫.料號, 供應商資料表.簡稱, 物料資料庫.品名, 物料訂製狀態.訂製, 
                                                              倉儲狀態.狀態, AA.物料狀態, AA.訂製狀態, 物料資料庫.是否有圖, 物料資料庫.最低庫存量, 
                                                              物料資料庫.進度條用空白) AS BB ON WW.訂製狀態 = BB.訂製狀態 AND 
                            WW.物料狀態 = BB.物料狀態 AND WW.料號 = BB.料號 LEFT OUTER JOIN
                                (SELECT          SUM(倉儲明細表_3.入庫) - SUM(倉儲明細表_3.出庫) AS 庫存, 倉儲明細表_3.料號, 
                                                              倉儲分區控制表_3.倉名編號, 倉儲明細表_3.物料狀態, 倉儲明細表_3.訂製狀態, 
                                                              倉儲分區控制表_3.倉名
                                  FROM               倉儲明細表 AS 倉儲明細表_3 LEFT OUTER JOIN
                                                              倉儲分區控制表 AS 倉儲分區控制表_3 ON 
                                                              倉儲明細表_3.倉名編號 = 倉儲分區控制表_3.倉名編號
                                  WHERE           (倉儲明細表_3.審核人 NOT LIKE N'作廢%') AND (倉儲明細表_3.倉庫作業 NOT LIKE '')
                                  GROUP BY    倉儲明細表_3.料號, 倉儲分區控制表_3.倉名編號, 倉儲明細表_3.物料狀態, 倉儲明細表_3.訂製狀態, 
                                                              倉儲分區控制表_3.倉名) AS RR ON BB.訂製狀態 = RR.訂製狀態 AND 
                            BB.物料狀態 = RR.物料狀態 AND BB.料號 = RR.料號 ON QQ.訂製狀態 = BB.訂製狀態 AND 
                            QQ.物料狀態 = BB.物料狀態 AND QQ.料號 = BB.料號 ON 
                            系統比例用空白圖片.選擇 = BB.進度條用空白 LEFT OUTER JOIN
                            倉儲分區控制表 ON RR.倉名編號 = 倉儲分區控制表.倉名編號
                " & SQL2 & "
                ORDER BY   BB.料號"

        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_倉儲控制表_明細()

        ConnOpen()
        ' PA20 to PA17 hold display values: part number, customization name, status name and
        ' warehouse name. They are matched through the lookup joins rather than by codes. Ledger
        ' rows whose codes have no lookup row are left out by the INNER JOINs.
        SQL1 = "SELECT      倉儲明細表.執行單號, 倉儲明細表.採購單號, 倉儲明細表.狀態, 倉儲明細表.入庫, 倉儲明細表.出庫, 倉儲明細表.備註, 倉儲明細表.申請人, 倉儲明細表.申請日期, 
                            倉儲明細表.審核人, 倉儲明細表.審核日期, 倉儲明細表.倉庫作業, 倉儲明細表.作業日期, 倉儲明細表.資料流水號
                FROM        倉儲明細表 INNER JOIN 物料訂製狀態 ON 倉儲明細表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN 倉儲狀態 ON 
                            倉儲明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號
                WHERE      (倉儲明細表.料號 LIKE '" & SqlText(PA20) & "') AND (物料訂製狀態.訂製 LIKE '" & SqlText(PA19) & "') AND (倉儲狀態.狀態 LIKE '" & SqlText(PA18) & "') AND (倉儲分區控制表.倉名 LIKE '" & SqlText(PA17) & "')
                ORDER BY    倉儲明細表.採購單號 DESC"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_倉儲控制表_刪除明細()

        ConnOpen()
        ' Removes one ledger row by its serial in PA20. That movement then drops out of every
        ' stock sum above.
        SQL1 = "DELETE 倉儲明細表 WHERE (資料流水號 LIKE N'" & SqlText(PA20) & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_倉儲明細表_盤盈盤損審核()

        ConnOpen()
        ' Approval stamps every ledger row that shares the document number in PA11. It writes
        ' reviewer PA10, warehouse operator PA9, and the dates DTP and DTP2 turned to text by
        ' CStr. Once 倉庫作業 is filled, those rows count as booked stock instead of pending.
        SQL1 = "UPDATE 倉儲明細表 SET 審核人 = N'" & SqlText(PA10) & "', 審核日期 = N'" & SqlText(CStr(DTP)) & "', 倉庫作業 = N'" & SqlText(PA9) & "', 作業日期 = N'" & SqlText(CStr(DTP2)) & "' WHERE (執行單號 LIKE N'" & SqlText(PA11) & "')"
        CmdSet_For_dr()

    End Sub
#End Region
#Region "盤盈盤損控制表"
    '盤盈盤損-單據
    Friend Sub SQL_盤盈盤損控制表_單據()

        ConnOpen()
        ' Grouping on all header columns collapses the ledger to one row per document. A document
        ' whose rows differ in any of these columns shows up more than once.
        SQL1 = "SELECT     執行單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期
                FROM       倉儲明細表
                GROUP BY   執行單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期
                ORDER BY   執行單號 DESC"
        CmdSet_For_DGV()

    End Sub
#End Region
#Region "倉儲入庫"
    '倉儲入庫_檔案清單
    '銷售單號
    Friend Sub SQL_倉儲入庫_銷售單號()

        ConnOpen()
        ' Lists sales numbers that still have approved but not yet received purchase lines. These
        ' are the choices for the receiving filter.
        SQL1 = "SELECT 銷售單號 FROM 採購控制表 WHERE (已審核 = 1) AND (已入庫 = 0) GROUP BY 銷售單號 ORDER BY 銷售單號"
        CmdSet_For_DGV()

    End Sub
    '進廠日
    Friend Sub SQL_倉儲入庫_進廠日()

        ConnOpen()
        ' Gives the distinct expected arrival dates among the same approved but not yet received
        ' purchase lines.
        SQL1 = "SELECT 預計進廠日 AS 預計進廠 FROM 採購控制表 WHERE (已審核 = 1) AND (已入庫 = 0) GROUP BY 預計進廠日 ORDER BY 預計進廠日"
        CmdSet_For_DGV()

    End Sub
    '供應商
    Friend Sub SQL_倉儲入庫_供應商()

        ConnOpen()
        ' Gives the distinct suppliers among the same open lines. Because of the INNER JOIN,
        ' suppliers missing from 供應商資料表 do not appear.
        SQL1 = "SELECT     採購控制表.供商編號 AS 編號, 供應商資料表.簡稱 AS 供應商
                FROM       採購控制表 INNER JOIN
                           供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號
                WHERE     (採購控制表.已審核 = 1) AND (採購控制表.已入庫 = 0)
                GROUP BY   採購控制表.供商編號, 供應商資料表.簡稱
                ORDER BY   採購控制表.供商編號"
        CmdSet_For_DGV()

    End Sub
    '採購控制表
    Friend Sub SQL_倉儲入庫_採購明細()

        ConnOpen()
        ' 入庫選擇1 and 入庫選擇2 choose the filter. With neither set, it filters by sales number in PA.
        ' With 1 set, by supplier code in PA. With 2 set, by the expected date in DTP1. If both
        ' are True, no branch runs and SQL2 keeps whatever the previous call left in it.
        If 入庫選擇1 = False And 入庫選擇2 = False Then
            SQL2 = " WHERE (採購控制表.已審核 = 1) AND (採購控制表.已入庫 = 0) AND (採購控制表.銷售單號 LIKE '" & SqlText(PA) & "') "
        ElseIf 入庫選擇1 = True And 入庫選擇2 = False Then
            SQL2 = " WHERE (採購控制表.已審核 = 1) AND (採購控制表.已入庫 = 0) AND (採購控制表.供商編號 LIKE '" & SqlText(PA) & "') "
        ElseIf 入庫選擇1 = False And 入庫選擇2 = True Then
            SQL2 = " WHERE (採購控制表.已審核 = 1) AND (採購控制表.已入庫 = 0) AND (採購控制表.預計進廠日 LIKE '" & SqlText(CStr(DTP1)) & "') "
        End If

        ' The INNER JOINs drop any purchase line whose supplier, material, status, customization
        ' or zone code has no matching lookup row.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 
                            採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 倉儲分區控制表.倉名, 採購控制表.訂製狀態, 
                            物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態, 採購控制表.備註, 採購控制表.訂製圖號, 採購控制表.數量, 
                            採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 
                            採購控制表.預計進廠日, 採購控制表.實際進廠日, 採購控制表.已入庫, 採購控制表.已審核, 倉儲分區控制表.倉級
                FROM        採購控制表 INNER JOIN
                            供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 INNER JOIN
                            物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 INNER JOIN
                            倉儲狀態 ON 採購控制表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 採購控制表.倉儲狀態 = 倉儲分區控制表.倉名編號
                " & SQL2 & "
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"

        CmdSet_For_DGV()

    End Sub

    '倉儲入庫
    Friend Sub SQL_倉儲明細表_倉儲入庫()
        ConnOpen()
        ' Inserts the receiving movement with 狀態 '採購入庫'. PA9 is used as applicant, reviewer and
        ' warehouse operator, and DTP for all three dates, so the row counts as booked stock right
        ' away (RR) rather than pending (QQ). 採購流水 = PA10 links the row to its purchase line.
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態, 採購流水) 
                VALUES (N'" & SqlText(PA3) & "',N'" & SqlText(PA4) & "',N'" & SqlText(PA5) & "',N'" & SqlText(PA6) & "',N'" & SqlText(PA2) & "', N'" & SqlText(CStr(NU1)) & "',N'" & SqlText(CStr(NU2)) & "', N'" & SqlText(PA1) & "', N'採購入庫', N'" & SqlText(PA) & "', N'" & SqlText(PA9) & "', 
                        N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA9) & "', N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA9) & "', N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA7) & "', N'" & SqlText(PA8) & "', N'" & SqlText(PA10) & "')"

        CmdSet_For_dr()
    End Sub
    '修改採購控制表資料
    Friend Sub SQL_倉儲入庫_採購控制表修改()
        ConnOpen()
        ' Marks the purchase line in PA10 as received and records the arrival date. This removes
        ' it from the open lists above, which require 已入庫 = 0. It should use the same PA10 as the
        ' ledger insert.
        SQL1 = "UPDATE 採購控制表 SET 實際進廠日 = N'" & SqlText(CStr(DTP)) & "', 已入庫 = 1 WHERE (資料流水號 LIKE N'" & SqlText(PA10) & "')"
        CmdSet_For_dr()
    End Sub
    '選出貨訂單
    Friend Sub SQL_倉儲出庫_訂單控制表()

        ConnOpen()
        ' Lists sales orders that can ship. They must be approved (單位主管 not empty and not voided),
        ' not yet shipped (已出貨 NULL or 0), and have a payment row whose content is '未收餘額'.
        ' Customers are joined on 舊編. PA19 is a number prefix and PA20 a substring of the customer
        ' name.
        SQL1 = "SELECT      銷售控制表.流水號, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.開單日期, 銷售控制表.交貨日期, 
                            銷售控制表.含稅, 銷售控制表.單位主管, 銷售控制表.審核日期, 銷售收款事項.內容, 銷售收款事項.金額, 
                            銷售控制表.送貨地點, 銷售控制表.運費, 銷售控制表.客戶編號
                FROM        銷售控制表 INNER JOIN
                            客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編 LEFT OUTER JOIN
                            銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE      (銷售控制表.單號 LIKE '" & SqlText(PA19) & "%') AND (客戶資料表.名稱 LIKE N'%" & SqlText(PA20) & "%') AND ( 單位主管 NOT LIKE '作廢%') AND ( 單位主管 NOT LIKE '') AND
                           (銷售控制表.已出貨 IS NULL OR 銷售控制表.已出貨 = 0) AND (銷售收款事項.內容 LIKE '未收餘額')
                ORDER BY    銷售控制表.單號 DESC"
        CmdSet_For_DGV()

    End Sub
    '銷售庫存比對表 
    Friend Sub SQL_倉儲出庫_銷售庫存比對表()

        ConnOpen()
        ' For each unshipped sales line, WWW is the booked stock for the same material, zone,
        ' status and customization, regardless of any order. QQQ narrows this to stock whose
        ' ledger rows trace back through a purchase line (銷售流水) to this sales line, which gives
        ' 有單庫存. Part numbers starting with 1 are excluded.
        SQL1 = "SELECT      銷售明細表.資料流水號, 銷售明細表.資料流水號 AS 項次, 銷售明細表.料號, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 
                            銷售明細表.含稅, 銷售明細表.售價, 銷售明細表.狀態 AS 倉儲情況, 倉儲明細表_1.資料流水號 AS 倉儲流水號, 
                            銷售明細表.倉儲狀態, 銷售明細表.訂製狀態, 銷售明細表.物料狀態, QQQ.庫存 AS 有單庫存, QQQ.採購流水, 
                            WWW.庫存 AS 無單庫存, WWW.庫存, 銷售明細表.已出貨 AS 準備出貨, 倉儲分區控制表.倉級
                FROM        銷售明細表 INNER JOIN
                            倉儲狀態 ON 銷售明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                                (SELECT          倉儲明細表_2.料號, SUM(倉儲明細表_2.入庫) - SUM(倉儲明細表_2.出庫) AS 庫存, 
                                                 倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態, 倉儲明細表_2.倉名編號 
                                 FROM            銷售明細表 AS 銷售明細表_1 RIGHT OUTER JOIN 採購控制表 AS 採購控制表_2 ON 
                                                 銷售明細表_1.資料流水號 = 採購控制表_2.銷售流水 RIGHT OUTER JOIN
                                                 倉儲明細表 AS 倉儲明細表_2 ON 採購控制表_2.資料流水號 = 倉儲明細表_2.採購流水
                                  WHERE         (倉儲明細表_2.倉庫作業 NOT LIKE '作廢%') AND (倉儲明細表_2.倉庫作業 NOT LIKE '')
                                  GROUP BY       倉儲明細表_2.料號, 倉儲明細表_2.倉名編號, 倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態) AS 
                            WWW ON 銷售明細表.料號 = WWW.料號 AND
                            銷售明細表.訂製狀態 = WWW.訂製狀態 AND 銷售明細表.物料狀態 = WWW.物料狀態 AND 
                            銷售明細表.倉儲狀態 = WWW.倉名編號 LEFT OUTER JOIN
                                (SELECT          倉儲明細表_2.料號, SUM(倉儲明細表_2.入庫) - SUM(倉儲明細表_2.出庫) AS 庫存, 
                                                 倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態, 倉儲明細表_2.倉名編號, 
                                                 銷售明細表_1.資料流水號, 倉儲明細表_2.採購流水
                                 FROM            銷售明細表 AS 銷售明細表_1 RIGHT OUTER JOIN 採購控制表 AS 採購控制表_2 ON 
                                                 銷售明細表_1.資料流水號 = 採購控制表_2.銷售流水 RIGHT OUTER JOIN
                                                 倉儲明細表 AS 倉儲明細表_2 ON 採購控制表_2.資料流水號 = 倉儲明細表_2.採購流水
                                  WHERE         (倉儲明細表_2.倉庫作業 NOT LIKE '作廢%') AND (倉儲明細表_2.倉庫作業 NOT LIKE '')
                                  GROUP BY       倉儲明細表_2.料號, 倉儲明細表_2.倉名編號, 倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態, 
                                                 銷售明細表_1.資料流水號, 倉儲明細表_2.採購流水) AS QQQ ON 
                            銷售明細表.資料流水號 = QQQ.資料流水號 LEFT OUTER JOIN
                            採購控制表 AS 採購控制表_1 ON 銷售明細表.資料流水號 = 採購控制表_1.銷售流水 LEFT OUTER JOIN
                            倉儲明細表 AS 倉儲明細表_1 ON 採購控制表_1.資料流水號 = 倉儲明細表_1.採購流水 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            物料資料庫 ON 銷售明細表.料號 = 物料資料庫.料號
                WHERE      (銷售明細表.單號 LIKE '" & SqlText(PA2) & "') AND (銷售明細表.料號 NOT LIKE '1%') AND (銷售明細表.已出貨 IS NULL OR 銷售明細表.已出貨 = 0)
                ORDER BY    銷售明細表.排序 DESC, 銷售明細表.料號"

        CmdSet_For_DGV()

    End Sub
    '銷售明細表-已出貨明細修正
    Friend Sub SQL_銷售明細表_已出貨明細修正()
        ConnOpen()
        ' Turns NULL 已出貨 into 0 so later checks can compare against 0 and 1 only.
        SQL1 = "UPDATE 銷售明細表 SET 已出貨 = 0 WHERE (已出貨 IS NULL)"
        CmdSet_For_dr()
    End Sub
    '倉儲出庫
    Friend Sub SQL_倉儲明細表_倉儲出庫()
        ConnOpen()
        ' Has the same layout as the receiving insert but with 狀態 '銷售出庫'. The quantity normally
        ' goes in NU2 (出庫), and the row is booked immediately because 倉庫作業 is PA9.
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態, 採購流水) 
                VALUES (N'" & SqlText(PA3) & "',N'" & SqlText(PA4) & "',N'" & SqlText(PA5) & "',N'" & SqlText(PA6) & "',N'" & SqlText(PA2) & "', N'" & SqlText(CStr(NU1)) & "',N'" & SqlText(CStr(NU2)) & "', N'" & SqlText(PA1) & "', N'銷售出庫', N'" & SqlText(PA) & "', N'" & SqlText(PA9) & "', 
                        N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA9) & "', N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA9) & "', N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA7) & "', N'" & SqlText(PA8) & "', N'" & SqlText(PA10) & "')"

        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_倉儲出庫_自動盤盈()
        ConnOpen()
        ' Records an automatic stock gain with 狀態 '盤盈入庫' and leaves 採購流水 unset. This lets the
        ' following 銷售出庫 row be taken from stock that was not tied to any order.
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態) 
                VALUES (N'" & SqlText(PA3) & "',N'" & SqlText(PA4) & "',N'" & SqlText(PA5) & "',N'" & SqlText(PA6) & "',N'" & SqlText(PA2) & "',N'" & SqlText(CStr(NU1)) & "',N'" & SqlText(CStr(NU2)) & "', N'" & SqlText(PA1) & "', N'盤盈入庫', N'" & SqlText(PA) & "', N'" & SqlText(PA9) & "', 
                        N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA9) & "', N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA9) & "', N'" & SqlText(CStr(DTP)) & "', N'" & SqlText(PA7) & "', N'" & SqlText(PA8) & "')"

        CmdSet_For_dr()
    End Sub
    '銷售明細表-變更出貨狀態
    Friend Sub SQL_倉儲入庫_銷售明細表修改()
        ConnOpen()
        ' Marks one sales line in PA11 as shipped, so it drops out of SQL_倉儲出庫_銷售庫存比對表.
        SQL1 = "UPDATE 銷售明細表 SET 已出貨 = 1 WHERE (資料流水號 LIKE N'" & SqlText(PA11) & "')"
        CmdSet_For_dr()
    End Sub
    '銷售控制表-變更出貨狀態
    Friend Sub SQL_倉儲入庫_銷售控制表修改()
        ConnOpen()
        ' Marks the whole sales order in PA as shipped, so it drops out of the shippable order
        ' list.
        SQL1 = "UPDATE 銷售控制表 SET 已出貨 = 1 WHERE (單號 LIKE N'" & SqlText(PA) & "')"
        CmdSet_For_dr()
    End Sub
#End Region
#Region "單據狀態查詢"
    Friend Sub SQL_單據狀態查詢_銷售控制表()
        ConnOpen()
        ' 單位主管 is returned twice, as 銷售審核 and as 單據狀態. QQ groups by sales number and 已入庫, so an
        ' order with both received and unreceived purchase lines appears on two rows, one with 已入庫
        ' 1 and one with 0.
        SQL1 = "SELECT      銷售控制表.流水號, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.開單日期, 銷售控制表.交貨日期 AS 預計交貨, 
                            銷售控制表.單位主管 AS 銷售審核, 銷售控制表.轉採購, QQ.已入庫, 銷售控制表.已出貨, 
                            銷售控制表.單位主管 AS 單據狀態
                FROM        銷售控制表 LEFT OUTER JOIN
                                (SELECT          銷售單號, 已入庫
                                 FROM               採購控制表
                                 GROUP BY    銷售單號, 已入庫) AS QQ ON 銷售控制表.單號 = QQ.銷售單號 LEFT OUTER JOIN
                            客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編
                WHERE      (銷售控制表.單號 LIKE '" & SqlText(PA19) & "%') AND (銷售控制表.單位主管 NOT LIKE '作廢%')
                ORDER BY   銷售控制表.單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_單據狀態查詢_銷售明細表()
        ConnOpen()
        ' Uses the same joins as the shipping comparison but without the stock subqueries and
        ' without the shipped filter, so already shipped lines also appear. A sales line linked to
        ' several purchase or ledger rows repeats once per match.
        SQL1 = "SELECT      銷售明細表.資料流水號, 銷售明細表.資料流水號 AS 項次, 銷售明細表.料號, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 
                            銷售明細表.含稅, 銷售明細表.售價, 銷售明細表.狀態 AS 倉儲情況, 倉儲明細表.資料流水號 AS 倉儲流水號, 銷售明細表.倉儲狀態, 
                            銷售明細表.訂製狀態, 銷售明細表.物料狀態, 銷售明細表.已出貨
                FROM        銷售明細表 INNER JOIN
                            倉儲狀態 ON 銷售明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            採購控制表 ON 銷售明細表.資料流水號 = 採購控制表.銷售流水 LEFT OUTER JOIN
                            倉儲明細表 ON 採購控制表.資料流水號 = 倉儲明細表.採購流水 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            物料資料庫 ON 銷售明細表.料號 = 物料資料庫.料號
                WHERE      (銷售明細表.單號 LIKE '" & SqlText(PA2) & "') AND (銷售明細表.料號 NOT LIKE '1%')
                ORDER BY    銷售明細表.排序 DESC, 銷售明細表.料號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_單據狀態查詢_採購控制表()
        ConnOpen()
        ' Lists every purchase line for the sales number in PA2, received or not. The INNER JOINs
        ' drop lines that are missing lookup rows.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 
                            倉儲分區控制表.倉名 AS 倉名, 採購控制表.訂製狀態, 物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態 AS 狀態, 採購控制表.備註, 
                            採購控制表.訂製圖號, 採購控制表.數量, 採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 採購控制表.預計進廠日, 
                            採購控制表.已審核, 採購控制表.已入庫, 採購控制表.實際進廠日
                FROM        採購控制表 INNER JOIN 供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 INNER JOIN 物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 INNER JOIN 倉儲狀態 ON 
                            採購控制表.物料狀態 = 倉儲狀態.編碼 INNER JOIN 物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN 倉儲分區控制表 ON 採購控制表.倉儲狀態 = 
                            倉儲分區控制表.倉名編號
                WHERE      (採購控制表.銷售單號  LIKE '" & SqlText(PA2) & "')
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_單據狀態查詢_倉儲明細()
        ConnOpen()
        ' Lists ledger movements whose 採購單號 equals PA2, which covers both receiving and shipping
        ' rows stamped with that number.
        SQL1 = "SELECT      倉儲明細表.執行單號 AS 執行號, 倉儲明細表.採購單號 AS 單號, 倉儲明細表.料號, 物料資料庫.品名, 
                            倉儲分區控制表.倉名, 物料訂製狀態.訂製, 倉儲狀態.狀態, 倉儲明細表.備註, 倉儲明細表.狀態 AS 倉儲狀態, 倉儲明細表.入庫, 
                            倉儲明細表.出庫, 倉儲明細表.作業日期
                FROM        倉儲明細表 INNER JOIN
                            物料訂製狀態 ON 倉儲明細表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN
                            倉儲狀態 ON 倉儲明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 INNER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.採購單號 LIKE '" & SqlText(PA2) & "')"
        CmdSet_For_DGV()
    End Sub
#End Region

    '單引號跳脫
    Private Function SqlText(ByVal text As String) As String
        ' Doubles each single quote so the value stays inside its quoted SQL literal. For example,
        ' O'Neil becomes O''Neil. Nothing is returned unchanged, so concatenation then treats it
        ' as an empty string.
        If text Is Nothing Then Return text
        Return text.Replace("'", "''")
    End Function

End Module

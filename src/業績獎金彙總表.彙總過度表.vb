' Loads the summary rows for the bonus report into 過度表_dgv, then builds each row's figures from
' the detail rows already shown in 獎金明細表_dgv. It sums the detail figures per summary row, derives
' profit, and works out a tiered bonus from that profit. It shares ds8, da and conn with the rest
' of the class, and it reads 獎金明細表_dgv as it stands. So the detail grid must be filled before
' Set_彙總過度表 runs, and the query helper must prepare da before Fill.
Imports YD_ERP_SYS.SQL_Module
Partial Public Class 業績獎金彙總表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every total here comes from 獎金明細表_dgv's current cells. If the detail grid is empty, all sums
    ''' stay zero and profit comes out as minus 管銷.
    ''' </summary>
    Private Sub Set_彙總過度表()
        過度表_dgv.DataSource = Nothing
        ' The grid is unbound and ds8 emptied first so that a rerun does not merge or append the
        ' new query rows onto the previous result.
        ds8.Clear()
        過度表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        過度表_dgv.ColumnHeadersHeight = 25
        過度表_dgv.AllowUserToAddRows = False
        過度表_dgv.RowTemplate.Height = 25

        ' SQL_業績主表3 is relied on to set up the shared da with the summary query. Fill reads
        ' through da, and conn is closed once the table is bound.
        SQL_業績計算系統.SQL_業績主表3()
        da.Fill(ds8)
        過度表_dgv.DataSource = ds8.Tables(0)
        conn.Close()
        ' Columns are addressed here by position, so these indexes depend on the query's column
        ' order. Hiding only changes the display, and the cells can still be read by name further
        ' down.
        For i = 11 To 30
            過度表_dgv.Columns.Item(i).Visible = False
        Next
        過度表_dgv.Columns.Item(2).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(3).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(4).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(5).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(6).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(7).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(8).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(9).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(10).DefaultCellStyle.Format = "#,##0"
        過度表_dgv.Columns.Item(11).DefaultCellStyle.Format = "#,##0"

        過度表_dgv.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        過度表_dgv.Columns.Item(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        過度表_dgv.Columns.Item(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The seven summed figures are reset to zero before scanning. Each summary row's totals
        ' then come only from matching detail rows, not from whatever the query loaded into those
        ' columns.
        For k = 0 To 過度表_dgv.Rows.Count - 1
            過度表_dgv.Rows(k).Cells("銷貨總額").Value = "0"
            過度表_dgv.Rows(k).Cells("成本").Value = "0"
            過度表_dgv.Rows(k).Cells("運費").Value = "0"
            過度表_dgv.Rows(k).Cells("稅額(發票)").Value = "0"
            過度表_dgv.Rows(k).Cells("其他(傭金)").Value = "0"
            過度表_dgv.Rows(k).Cells("手續費(刷卡)").Value = "0"
            過度表_dgv.Rows(k).Cells("稅額(2.5%)").Value = "0"
            ' Every summary row is checked against every detail row, so the work grows with the
            ' product of the two row counts.
            For j = 0 To 獎金明細表_dgv.Rows.Count - 1
                ' A detail row matches when the first two characters of its 編號 equal the summary
                ' 編號 and the 獎金基礎 values are equal. For example, detail "A1-003" feeds summary
                ' "A1" with the same 獎金基礎. A Nothing value in either cell throws on ToString.
                If Microsoft.VisualBasic.Left(獎金明細表_dgv.Rows(j).Cells("編號").Value.ToString, 2) = 過度表_dgv.Rows(k).Cells("編號").Value.ToString And 獎金明細表_dgv.Rows(j).Cells("獎金基礎").Value.ToString = 過度表_dgv.Rows(k).Cells("獎金基礎").Value.ToString Then
                    過度表_dgv.Rows(k).Cells("銷貨總額").Value += 獎金明細表_dgv.Rows(j).Cells("銷貨總額").Value
                    過度表_dgv.Rows(k).Cells("成本").Value += 獎金明細表_dgv.Rows(j).Cells("成本").Value
                    過度表_dgv.Rows(k).Cells("運費").Value += 獎金明細表_dgv.Rows(j).Cells("運費").Value
                    過度表_dgv.Rows(k).Cells("稅額(發票)").Value += 獎金明細表_dgv.Rows(j).Cells("稅額(發票)").Value
                    過度表_dgv.Rows(k).Cells("稅額(2.5%)").Value += 獎金明細表_dgv.Rows(j).Cells("稅額(2.5%)").Value
                    過度表_dgv.Rows(k).Cells("其他(傭金)").Value += 獎金明細表_dgv.Rows(j).Cells("其他(傭金)").Value
                    過度表_dgv.Rows(k).Cells("手續費(刷卡)").Value += 獎金明細表_dgv.Rows(j).Cells("手續費(刷卡)").Value
                End If
            Next

        Next
        ' Profit is sales minus the six summed costs and 管銷. 管銷 is taken as loaded by the query,
        ' not summed from the detail rows.
        For k = 0 To 過度表_dgv.Rows.Count - 1
            過度表_dgv.Rows(k).Cells("毛利").Value = "0"
            過度表_dgv.Rows(k).Cells("獎金").Value = "0"
            過度表_dgv.Rows(k).Cells("毛利").Value = 過度表_dgv.Rows(k).Cells("銷貨總額").Value - 過度表_dgv.Rows(k).Cells("成本").Value - 過度表_dgv.Rows(k).Cells("運費").Value - 過度表_dgv.Rows(k).Cells("稅額(發票)").Value - 過度表_dgv.Rows(k).Cells("其他(傭金)").Value - 過度表_dgv.Rows(k).Cells("手續費(刷卡)").Value - 過度表_dgv.Rows(k).Cells("管銷").Value - 過度表_dgv.Rows(k).Cells("稅額(2.5%)").Value
            ' MaoLi1 holds the part of profit above the last tier threshold passed. Conversion to
            ' Integer drops any fraction by rounding.
            Dim MaoLi1 As Integer = 過度表_dgv.Rows(k).Cells("毛利").Value

            ' This is a progressive ladder in which each tier's slice of profit earns that tier's
            ' rate as a percentage. Example: with profit 150,000, 階級1 100,000 at 比例1 5, and 階級2
            ' 200,000 at 比例2 8, the first slice gives 5,000. The remaining 50,000 falls under 階級2
            ' and gives 4,000, for a bonus of 9,000. If 階級1 is zero or not below profit, the whole
            ' profit gets 比例1, so a negative profit yields a negative bonus.
            If 過度表_dgv.Rows(k).Cells("階級1").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級1").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                過度表_dgv.Rows(k).Cells("獎金").Value = (過度表_dgv.Rows(k).Cells("毛利").Value / 100 * 過度表_dgv.Rows(k).Cells("比例1").Value)
            Else
                過度表_dgv.Rows(k).Cells("獎金").Value += (過度表_dgv.Rows(k).Cells("階級1").Value / 100 * 過度表_dgv.Rows(k).Cells("比例1").Value)
                ' Thresholds are cumulative: each 階級 value is compared with, and subtracted from,
                ' the whole 毛利 rather than the remainder. The ladder therefore only works when 階級1
                ' through 階級9 ascend.
                MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級1").Value
                ' A zero threshold ends the ladder. The remainder above the previous threshold
                ' then gets this tier's rate with no upper cap, so tiers after the first zero are
                ' ignored.
                If 過度表_dgv.Rows(k).Cells("階級2").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級2").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                    過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例2").Value)
                Else
                    過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級2").Value - 過度表_dgv.Rows(k).Cells("階級1").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例2").Value))
                    MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級2").Value
                    If 過度表_dgv.Rows(k).Cells("階級3").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級3").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                        過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例3").Value)
                    Else
                        過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級3").Value - 過度表_dgv.Rows(k).Cells("階級2").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例3").Value))
                        MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級3").Value
                        If 過度表_dgv.Rows(k).Cells("階級4").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級4").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                            過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例4").Value)
                        Else
                            過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級4").Value - 過度表_dgv.Rows(k).Cells("階級3").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例4").Value))
                            MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級4").Value
                            If 過度表_dgv.Rows(k).Cells("階級5").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級5").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                                過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例5").Value)
                            Else
                                過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級5").Value - 過度表_dgv.Rows(k).Cells("階級4").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例5").Value))
                                MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級5").Value
                                If 過度表_dgv.Rows(k).Cells("階級6").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級6").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                                    過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例6").Value)
                                Else
                                    過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級6").Value - 過度表_dgv.Rows(k).Cells("階級5").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例6").Value))
                                    MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級6").Value
                                    If 過度表_dgv.Rows(k).Cells("階級7").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級7").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                                        過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例7").Value)
                                    Else
                                        過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級7").Value - 過度表_dgv.Rows(k).Cells("階級6").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例7").Value))
                                        MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級7").Value
                                        If 過度表_dgv.Rows(k).Cells("階級8").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級8").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                                            過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例8").Value)
                                        Else
                                            過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級8").Value - 過度表_dgv.Rows(k).Cells("階級7").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例8").Value))
                                            MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級8").Value
                                            If 過度表_dgv.Rows(k).Cells("階級9").Value = 0 Or 過度表_dgv.Rows(k).Cells("階級9").Value >= 過度表_dgv.Rows(k).Cells("毛利").Value Then
                                                過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例9").Value)
                                            Else
                                                過度表_dgv.Rows(k).Cells("獎金").Value += ((((過度表_dgv.Rows(k).Cells("階級9").Value - 過度表_dgv.Rows(k).Cells("階級8").Value) / 100) * 過度表_dgv.Rows(k).Cells("比例9").Value))
                                                ' Past 階級9, all remaining profit above it is paid at
                                                ' 比例10, with no further threshold checked.
                                                MaoLi1 = 過度表_dgv.Rows(k).Cells("毛利").Value - 過度表_dgv.Rows(k).Cells("階級9").Value
                                                過度表_dgv.Rows(k).Cells("獎金").Value += (MaoLi1 / 100 * 過度表_dgv.Rows(k).Cells("比例10").Value)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

End Class

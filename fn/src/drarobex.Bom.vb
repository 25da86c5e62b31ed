' Expands one finished good's bill of materials into a flat planning table, with one row per
' component that carries its required quantity, due year and week, lead time, lot size, safety
' stock and stock on hand. getBomDetail resets the shared dtNode and loads all of c_bom_detail
' into dtBomAll. It then writes the level-0 row from c_demand and c_bom, walks child rows level by
' level and hands each one to addMrpItem. addMrpItem relies on shared state set earlier in that
' call (id_fg, require, yr, wk, refer_to) and on dtBomAll, through calQtyBom and calLeadtimeBom,
' which climb parent links with getParentBomItem. getMinYrWk reads dtNode afterwards, so it must
' follow getBomDetail.
Option Explicit On
Imports System.Data.SQLite
Imports System.Data
Imports System.Net.NetworkInformation

Partial Public Class drarobex


    ''' <summary>
    ''' Result table rebuilt by getBomDetail. It must already hold a DataTable before the first
    ''' call, because getBomDetail calls Clear on it. Each call ends by replacing it with a sorted
    ''' copy.
    ''' </summary>
    Public Shared dtNode As DataTable
    ''' <summary>
    ''' Snapshot of all c_bom_detail rows ordered by id then level. getBomDetail loads it, and
    ''' getQtyBom and getParentBomItem scan it row by row instead of querying.
    ''' </summary>
    Public Shared dtBomAll As DataTable


    ''' <summary>
    ''' State of the current explosion, set by getBomDetail and read by addMrpItem. These fields are
    ''' never reset. refer_to and require, like yr and wk, are assigned only when a c_demand row
    ''' matches, and lotsize_fg and safestock_fg only when a c_bom row matches, so otherwise they
    ''' keep the previous call's values.
    ''' </summary>
    Public Shared id_fg As String
    Public Shared leadtime_fg As Integer
    Public Shared lotsize_fg As Double
    Public Shared safestock_fg As Double
    Public Shared refer_to As String
    Public Shared require As Double
    Public Shared onhand As Double

    ''' <summary>
    ''' Returns dtNode sorted by level then item name. The root row is level 0 with an empty
    ''' item_id_parent, and every deeper row comes from addMrpItem.
    ''' </summary>
    Public Shared Function getBomDetail(id_item As String, Optional id_demand As String = "") As DataTable
        ' Clearing rows and columns and re-adding them gives every call the same seventeen-column
        ' schema, which addMrpItem and getMinYrWk address by column name.
        dtNode.Clear()
        dtNode.Columns.Clear()
        dtNode.Columns.Add("level", GetType(Integer))
        dtNode.Columns.Add("root_id", GetType(String))
        dtNode.Columns.Add("item_id_user", GetType(String))
        dtNode.Columns.Add("item_name", GetType(String))
        dtNode.Columns.Add("item_qty", GetType(Integer))
        dtNode.Columns.Add("item_type", GetType(String))

        dtNode.Columns.Add("lotsize", GetType(Double))
        dtNode.Columns.Add("safestock", GetType(Double))
        dtNode.Columns.Add("leadtime", GetType(Integer))
        dtNode.Columns.Add("yr", GetType(Integer))
        dtNode.Columns.Add("wk", GetType(Integer))
        dtNode.Columns.Add("require", GetType(Double))
        dtNode.Columns.Add("onhand", GetType(Double))
        dtNode.Columns.Add("refer_to", GetType(String))
        dtNode.Columns.Add("item_id", GetType(String))
        dtNode.Columns.Add("item_id_parent", GetType(String))
        dtNode.Columns.Add("bom_qty", GetType(Integer))


        id_fg = id_item
        'หา leadtime ของของสินค้าชิ้นนี้
        Dim dt_leadtime As DataTable = dbSELECT("SELECT leadtime FROM c_bom WHERE id='" & sqlText(id_item) & "'")
        If dt_leadtime.Rows.Count <> 0 Then
            leadtime_fg = dt_leadtime.Rows(0)("leadtime")
        End If

        ' Must be loaded before the first addMrpItem call, since the quantity and parent lookups
        ' behind it scan this table.
        dtBomAll = dbSELECT("SELECT * FROM c_bom_detail ORDER BY id, level")

        'find fg in demand
        Dim dt_fg As DataTable = dbSELECT("SELECT * FROM c_demand WHERE id='" & sqlText(id_demand) & "' AND id_item='" & sqlText(id_item) & "'")

        ' yr, wk and require set here become the base for every component: addMrpItem multiplies
        ' require down the tree and steps back from yr and wk.
        If dt_fg.Rows.Count <> 0 Then
            refer_to = dt_fg.Rows(0)("refer_to").ToString
            yr = dt_fg.Rows(0)("yr")
            wk = dt_fg.Rows(0)("wk")
            require = dt_fg.Rows(0)("qty")
        End If


        ' Overwrites the lead time read just above from the same c_bom row, and also sets lot size
        ' and safety stock. With no row, all three keep earlier values.
        Dim dt_bom As DataTable = dbSELECT("SELECT * FROM c_bom WHERE id='" & sqlText(id_item) & "'")
        If dt_bom.Rows.Count <> 0 Then
            leadtime_fg = dt_bom.Rows(0)("leadtime")
            lotsize_fg = dt_bom.Rows(0)("lotsize")
            safestock_fg = dt_bom.Rows(0)("safestock")
        End If
        Dim newRow As DataRow = dtNode.NewRow()

        newRow("root_id") = id_fg
        newRow("level") = 0
        ' These fields come from the matching c_demand row. They stay empty when no row matches.
        If dt_fg.Rows.Count <> 0 Then
            newRow("item_id_user") = dt_fg.Rows(0)("id_item_user").ToString
            newRow("item_name") = dt_fg.Rows(0)("name_item").ToString
            newRow("item_qty") = CDbl(dt_fg.Rows(0)("qty"))
        End If
        ' The root row is always typed "ชิ้นส่วน", whatever its c_bom data holds.
        newRow("item_type") = "ชิ้นส่วน"

        newRow("leadtime") = leadtime_fg
        newRow("lotsize") = lotsize_fg
        newRow("safestock") = safestock_fg
        newRow("yr") = yr
        newRow("wk") = wk
        newRow("require") = require
        newRow("onhand") = drarobex.getStock(id_item)
        newRow("refer_to") = refer_to
        newRow("item_id") = id_item
        newRow("item_id_parent") = ""
        ' The root counts as one unit of itself. Child rows instead get their per-parent quantity
        ' from getQtyBom.
        newRow("bom_qty") = 1

        dtNode.Rows.Add(newRow)

        Dim dt1 As DataTable = Nothing

        Dim dt2 As DataTable = Nothing
        Dim dt3 As DataTable = Nothing
        Dim dt4 As DataTable = Nothing
        Dim dt5 As DataTable = Nothing
        Dim dt6 As DataTable = Nothing
        Dim dt7 As DataTable = Nothing
        Dim dt8 As DataTable = Nothing
        Dim dt9 As DataTable = Nothing


        ' Every level requires c_bom_detail.id to equal the root, through getChildNode.
        dt1 = getChildNode(id_item, id_item)
        If dt1 IsNot Nothing Then
            ' Each of the nine nested loops handles one level below the root: it adds the matching
            ' row, then fetches that row's children and descends. A component reached through two
            ' parents is added once per path. Branches deeper than nine levels are not visited,
            ' which also bounds the walk if parent links ever loop.
            For i = 0 To dt1.Rows.Count - 1
                If dt1.Rows(i)("item_id_parent").ToString = id_item Then
                    addMrpItem(dt1, i)

                End If

                ' The child query runs for every returned row, whether or not the parent check
                ' above added that row.
                dt2 = getChildNode(id_item, dt1.Rows(i)("item_id").ToString)

                If dt2 IsNot Nothing Then
                    For j = 0 To dt2.Rows.Count - 1
                        If dt2.Rows(j)("item_id_parent").ToString = dt1.Rows(i)("item_id").ToString Then
                            addMrpItem(dt2, j)
                        End If
                        dt3 = getChildNode(id_item, dt2.Rows(j)("item_id").ToString)

                        If dt3 IsNot Nothing Then
                            For k = 0 To dt3.Rows.Count - 1
                                If dt3.Rows(k)("item_id_parent").ToString = dt2.Rows(j)("item_id").ToString Then
                                    addMrpItem(dt3, k)
                                End If
                                dt4 = getChildNode(id_item, dt3.Rows(k)("item_id").ToString)

                                If dt4 IsNot Nothing Then
                                    For l = 0 To dt4.Rows.Count - 1
                                        If dt4.Rows(l)("item_id_parent").ToString = dt3.Rows(k)("item_id").ToString Then
                                            addMrpItem(dt4, l)
                                        End If
                                        dt5 = getChildNode(id_item, dt4.Rows(l)("item_id").ToString)

                                        If dt5 IsNot Nothing Then
                                            For m = 0 To dt5.Rows.Count - 1
                                                If dt5.Rows(m)("item_id_parent").ToString = dt4.Rows(l)("item_id").ToString Then
                                                    addMrpItem(dt5, m)
                                                End If
                                                dt6 = getChildNode(id_item, dt5.Rows(m)("item_id").ToString)

                                                If dt6 IsNot Nothing Then
                                                    For n = 0 To dt6.Rows.Count - 1
                                                        If dt6.Rows(n)("item_id_parent").ToString = dt5.Rows(m)("item_id").ToString Then
                                                            addMrpItem(dt6, n)
                                                        End If
                                                        dt7 = getChildNode(id_item, dt6.Rows(n)("item_id").ToString)

                                                        If dt7 IsNot Nothing Then
                                                            For o = 0 To dt7.Rows.Count - 1
                                                                If dt7.Rows(o)("item_id_parent").ToString = dt6.Rows(n)("item_id").ToString Then
                                                                    addMrpItem(dt7, o)
                                                                End If
                                                                dt8 = getChildNode(id_item, dt7.Rows(o)("item_id").ToString)

                                                                If dt8 IsNot Nothing Then
                                                                    For p = 0 To dt8.Rows.Count - 1
                                                                        If dt8.Rows(p)("item_id_parent").ToString = dt7.Rows(o)("item_id").ToString Then
                                                                            addMrpItem(dt8, p)
                                                                        End If
                                                                        dt9 = getChildNode(id_item, dt8.Rows(p)("item_id").ToString)

                                                                        If dt9 IsNot Nothing Then
                                                                            For q = 0 To dt9.Rows.Count - 1
                                                                                If dt9.Rows(q)("item_id_parent").ToString = dt8.Rows(p)("item_id").ToString Then
                                                                                    addMrpItem(dt9, q)
                                                                                End If
                                                                            Next
                                                                        End If

                                                                    Next
                                                                End If


                                                            Next
                                                        End If

                                                    Next
                                                End If

                                            Next
                                        End If
                                    Next
                                End If
                            Next

                        End If

                    Next
                End If

            Next
        End If

        ' ToTable copies the sorted view into a new table that replaces dtNode. The returned
        ' object is therefore the one the next call clears and refills.
        dtNode.DefaultView.Sort = "level, item_name"
        dtNode = dtNode.DefaultView.ToTable

        Return dtNode


    End Function
    ''' <summary>
    ''' Returns c_bom_detail rows of the BOM with id id_root whose parent is id_parent. Filtering on
    ''' id_root keeps rows from other BOMs that use the same parent id out of this explosion.
    ''' </summary>
    Public Shared Function getChildNode(id_root As String, id_parent As String) As DataTable
        Dim dt_child_node As DataTable
        dt_child_node = dbSELECT("SELECT * FROM c_bom_detail WHERE id='" & sqlText(id_root) & "' AND item_id_parent='" & sqlText(id_parent) & "'")
        Return dt_child_node
    End Function
    ''' <summary>
    ''' Returns item_id_parent of the first dtBomAll row matching BOM id, item and level, or an
    ''' empty string when nothing matches. An item used under two parents at the same level resolves
    ''' to whichever row comes first in id, level order.
    ''' </summary>
    Public Shared Function getParentBomItem(id As String, id_item As String, level As Integer) As String
        Dim id_item_parent As String = ""
        For Each row_parent As DataRow In dtBomAll.Rows
            If row_parent("id") = id And row_parent("item_id") = id_item And CInt(row_parent("level")) = level Then
                id_item_parent = row_parent("item_id_parent").ToString
                Exit For
            End If

        Next
        Return id_item_parent
    End Function

    ''' <summary>
    ''' Appends one dtNode row for row number row of dt, which must carry c_bom_detail columns. Lead
    ''' time, lot size and safety stock come from c_prod for "วัสดุ" items and from c_bom for
    ''' "ชิ้นส่วน" items. Any other type keeps zeros.
    ''' </summary>
    Public Shared Sub addMrpItem(dt As DataTable, row As Integer)
        Dim leadtime As Integer = 0
        Dim lotsize As Double = 0
        Dim safestock As Double = 0
        Dim fix_qty As Double
        Dim dt_item As New DataTable
        Dim item_type As String = dt.Rows(row)("item_type").ToString
        Select Case item_type
            Case "วัสดุ"
                dt_item = dbSELECT("SELECT * FROM c_prod WHERE id='" & sqlText(dt.Rows(row)("item_id").ToString) & "'")
                If dt_item.Rows.Count <> 0 Then
                    leadtime = dt_item.Rows(0)("leadtime")
                    lotsize = dt_item.Rows(0)("lotsize")
                    safestock = dt_item.Rows(0)("safestock")
                End If
            Case "ชิ้นส่วน"
                dt_item = dbSELECT("SELECT * FROM c_bom WHERE id='" & sqlText(dt.Rows(row)("item_id").ToString) & "'")
                If dt_item.Rows.Count <> 0 Then
                    leadtime = dt_item.Rows(0)("leadtime")
                    lotsize = dt_item.Rows(0)("lotsize")
                    safestock = dt_item.Rows(0)("safestock")
                End If
            ' Phantom rows need no master data. The branch below gives them zero lead time, lot
            ' size, safety stock and stock.
            Case "phantom"

        End Select


        'คำนวณ QTY BOM
        fix_qty = calQtyBom(dt.Rows(row)("id").ToString, dt.Rows(row)("item_id").ToString, require, CInt(dt.Rows(row)("level")))

        'คำนวณ yr wk
        Dim yr_wk As String = calLeadtimeBom(id_fg, dt.Rows(row)("item_id").ToString, CInt(dt.Rows(row)("level")), item_type, yr, wk)
        ' calLeadtimeBom returns the due week as text, and parts 1 and 2 of its comma split are
        ' taken as year and week.
        Dim yr_item As Integer = split2(yr_wk, 1, ",")
        Dim wk_item As Integer = split2(yr_wk, 2, ",")

        ' fix_qty is the shared demand quantity require times the item quantities along this row's
        ' path. It is a gross figure, because no parent stock is subtracted.
        If item_type <> "phantom" Then
            Dim newRow As DataRow = dtNode.NewRow()


            newRow("root_id") = id_fg
            newRow("level") = CInt(dt.Rows(row)("level"))
            newRow("item_id_user") = dt.Rows(row)("item_id_user").ToString
            newRow("item_name") = dt.Rows(row)("item_name").ToString
            newRow("item_qty") = CInt(dt.Rows(row)("item_qty"))
            newRow("item_type") = item_type

            newRow("leadtime") = leadtime
            newRow("lotsize") = lotsize
            newRow("safestock") = safestock
            newRow("yr") = yr_item
            newRow("wk") = wk_item
            newRow("require") = fix_qty
            ' Stock is queried for every non-phantom row, including types that found no master
            ' data.
            newRow("onhand") = drarobex.getStock(dt.Rows(row)("item_id").ToString)
            newRow("refer_to") = refer_to
            newRow("item_id") = dt.Rows(row)("item_id").ToString
            newRow("item_id_parent") = dt.Rows(row)("item_id_parent").ToString
            ' bom_qty is the quantity per parent at this level, not the accumulated requirement
            ' held in require.
            newRow("bom_qty") = drarobex.getQtyBom(dt.Rows(row)("id").ToString, dt.Rows(row)("item_id").ToString, CInt(dt.Rows(row)("level")))

            dtNode.Rows.Add(newRow)

        Else
            Dim newRow As DataRow = dtNode.NewRow()


            newRow("root_id") = id_fg
            newRow("level") = CInt(dt.Rows(row)("level"))
            newRow("item_id_user") = dt.Rows(row)("item_id_user").ToString
            newRow("item_name") = dt.Rows(row)("item_name").ToString
            newRow("item_qty") = CInt(dt.Rows(row)("item_qty"))
            newRow("item_type") = item_type

            newRow("leadtime") = 0
            newRow("lotsize") = 0
            newRow("safestock") = 0
            newRow("yr") = yr_item
            newRow("wk") = wk_item
            newRow("require") = fix_qty
            newRow("onhand") = 0
            newRow("refer_to") = refer_to
            newRow("item_id") = dt.Rows(row)("item_id").ToString
            newRow("item_id_parent") = dt.Rows(row)("item_id_parent").ToString
            newRow("bom_qty") = drarobex.getQtyBom(dt.Rows(row)("id").ToString, dt.Rows(row)("item_id").ToString, CInt(dt.Rows(row)("level")))

            dtNode.Rows.Add(newRow)

        End If
    End Sub

    ''' <summary>
    ''' Multiplies item_qty of the item and of each ancestor up to level 1, then multiplies by qty.
    ''' Example: a level-2 item with quantity 3 under a level-1 parent with quantity 2, and qty 10,
    ''' gives 3 × 2 × 10 = 60. A missed lookup contributes 0, which makes the whole result 0. A
    ''' level of 0 or below returns qty unchanged.
    ''' </summary>
    Public Shared Function calQtyBom(id As String, id_item As String, qty As Double, level As Integer) As Double
        Dim fix_qty As Double = 1
        While level > 0
            fix_qty = fix_qty * getQtyBom(id, id_item, level)
            id_item = getParentBomItem(id, id_item, level)
            level = level - 1
        End While
        Return (fix_qty * qty)
    End Function

    ''' <summary>
    ''' Returns item_qty of the first dtBomAll row matching BOM id, item and level, or 0 when no row
    ''' matches.
    ''' </summary>
    Public Shared Function getQtyBom(id As String, id_item As String, level As Integer) As Double
        Dim qty As Double = 0
        For Each row As DataRow In dtBomAll.Rows
            If row("id") = id And row("item_id") = id_item And CInt(row("level")) = level Then
                qty = row("item_qty")

                Exit For
            End If
        Next
        Return qty
    End Function

    ''' <summary>
    ''' Adds the lead time of this item and of each ancestor down to level 1, then steps back that
    ''' many weeks from yr/wk. The finished good's own lead time is not included. Example: lead 1
    ''' plus parent lead 2 moves the due week 3 weeks earlier.
    ''' </summary>
    Public Shared Function calLeadtimeBom(id As String, id_item As String, level As Integer, types As String, yr As Integer, wk As Integer) As String
        Dim yr_wk As String = ""
        Dim leadtime As Integer = 0
        While level > 0

            leadtime = leadtime + getLeadtime(id_item)

            ' Once no parent is found, id_item becomes empty, and later getLeadtime calls find no
            ' row and add 0.
            id_item = getParentBomItem(id, id_item, level)

            level = level - 1
        End While

        yr_wk = wkBackward(yr, wk, leadtime)
        Return yr_wk
    End Function


    ''' <summary>
    ''' Finds the earliest due week in dtNode and steps back by that row's own lead time, returning
    ''' wkBackward's text. It expects getBomDetail to have filled dtNode, since Rows(0) throws when
    ''' the table is empty.
    ''' </summary>
    Public Shared Function getMinYrWk() As String
        Dim min_yr_wk As String = ""
        Dim leadtime As Integer = 0
        Dim wk As Integer = 0
        Dim yr As Integer = 0

        Dim dt As New DataTable
        dt.Columns.Add("yr", GetType(Integer))
        dt.Columns.Add("wk", GetType(Integer))
        dt.Columns.Add("yrWk", GetType(Integer))
        dt.Columns.Add("leadtime", GetType(Integer))

        For Each row As DataRow In dtNode.Rows
            Dim newRow = dt.NewRow
            newRow("yr") = CInt(row("yr"))
            newRow("wk") = CInt(row("wk"))
            ' yr × 100 + wk gives a key that sorts by week while wk stays below 100. For example,
            ' yr 24 wk 7 gives 2407, which sorts before yr 24 wk 12 at 2412.
            newRow("yrWk") = CInt(row("yr")) * 100 + CInt(row("wk"))
            newRow("leadtime") = CInt(row("leadtime"))
            dt.Rows.Add(newRow)
        Next
        dt.DefaultView.Sort = "yrWk ASC"
        dt = dt.DefaultView.ToTable

        ' When several rows share the earliest yrWk, the lead time comes from whichever of them
        ' the sort places first.
        leadtime = dt.Rows(0)("leadtime")

        min_yr_wk = wkBackward(CInt(dt.Rows(0)("yr")), CInt(dt.Rows(0)("wk")), leadtime)

        Return min_yr_wk
    End Function

    ''' <summary>
    ''' Prefers a positive lead time from c_prod, then a positive one from c_bom, and otherwise
    ''' returns 0. Example: c_prod holds 0 and c_bom holds 3 for the same id, so 3 is returned.
    ''' </summary>
    Public Shared Function getLeadtime(id_item As String) As Integer
        Dim leadtime As Integer = 0
        Dim dt As New DataTable
        'หาใน prod
        dt = dbSELECT("SELECT leadtime FROM c_prod WHERE id='" & sqlText(id_item) & "'")
        If dt.Rows.Count <> 0 Then
            If CInt(dt.Rows(0)("leadtime")) > 0 Then
                Return CInt(dt.Rows(0)("leadtime"))
            End If
        End If
        'หาใน bom
        dt = dbSELECT("SELECT leadtime FROM c_bom WHERE id='" & sqlText(id_item) & "'")
        If dt.Rows.Count <> 0 Then
            If CInt(dt.Rows(0)("leadtime")) > 0 Then
                Return CInt(dt.Rows(0)("leadtime"))
            End If
        End If
        Return leadtime
    End Function

    ''' <summary>
    ''' Renames the item in every c_bom_detail row carrying that item_id, across all BOMs, so the
    ''' copied item_name values match.
    ''' </summary>
    Public Shared Sub changeNameInBom(id As String, new_name As String)
        dbSAVE("UPDATE c_bom_detail SET item_name='" & sqlText(new_name) & "' WHERE item_id='" & sqlText(id) & "'")
    End Sub
    ''' <summary>
    ''' Sums qty over all c_inv rows for the id. The HAVING clause leaves at most one group, no rows
    ''' yields 0, and the sum is converted to Integer.
    ''' </summary>
    Public Shared Function getStock(id As String) As Integer
        Dim qty As Integer = 0
        Dim dt_inv As DataTable = dbSELECT("SELECT SUM(qty) AS qty FROM c_inv GROUP BY id HAVING id='" & sqlText(id) & "'")
        If dt_inv.Rows.Count <> 0 Then
            qty = dt_inv.Rows(0)("qty")
        End If

        Return qty
    End Function
    ''' <summary>
    ''' Returns an empty string for any item and week.
    ''' </summary>
    Public Shared Function receiptPoWo(id_item As String, yr As Integer, wk As Integer) As String

        Return ""
    End Function

    ''' <summary>
    ''' Returns the physical address of the first interface that GetAllNetworkInterfaces lists, as
    ''' hex digits without separators. With no interfaces it returns an empty string.
    ''' </summary>
    Public Shared Function getNIC() As String
        Dim nic_mac As String = ""
        Dim nic() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()

        If nic.Count <> 0 Then
            nic_mac = nic(0).GetPhysicalAddress.ToString
        End If

        Return nic_mac
    End Function

    ''' <summary>
    ''' Reads the same first-interface address as getNIC. The operating system decides interface
    ''' order, so the result depends on which adapter it lists first.
    ''' </summary>
    Public Shared Function getPrefix() As String
        Dim prefix As String = ""
        Dim nic() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()

        If nic.Count <> 0 Then
            Dim nic_mac As String = nic(0).GetPhysicalAddress.ToString
            ' Takes the last three characters of the first interface's address. An address shorter
            ' than three characters gives "".
            If nic_mac.Length >= 3 Then
                prefix = nic_mac.Substring(nic_mac.Length - 3, 3)
            End If
        End If

        Return prefix
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside the quoted SQL literals built above, and
    ''' turns Nothing into an empty string. Example: O'Ring becomes O''Ring.
    ''' </summary>
    Private Shared Function sqlText(value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function
End Class

''' <summary>Stock masters through their screens.</summary>
Public Class StockTests
    ''' <summary>Makes a stock group and an item in it; returns the item's id.</summary>
    Friend Shared Function NewItem(group As String, item As String) As Integer
        Ui.OpenMenu("Stock groups")
        Forms.frm_stock_group.txt_group.Text = group
        Ui.Shown(Sub() Forms.frm_stock_group.btn_save.PerformClick())
        Ui.OpenMenu("Stock items")
        Dim f = Forms.frm_stock_item
        f.cmb_grp.SelectedIndex = f.cmb_grp.FindStringExact(group)
        f.txt_item.Text = item
        f.txt_unit.Text = "Nos"
        f.txt_sale_prft.Text = "5"
        Assert.Equal({"Saved."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Return Scalar("select item_id from stock_items where item_name='" & item & "'")
    End Function

    <Fact>
    Public Sub GroupsItemsAndSuppliersAreMade()
        Dim id = NewItem("Grocery", "Rice 5kg")
        Assert.Equal("Grocery", Scalar("select group_name from stock_items si inner join stock_group sg on sg.group_id=si.group_id where item_id=" & id))
        Ui.OpenMenu("Stock groups")
        Forms.frm_stock_group.txt_group.Text = "grocery"
        Assert.Equal({"Already in the list"}, Ui.Shown(Sub() Forms.frm_stock_group.btn_save.PerformClick()))
        Ui.OpenMenu("Stock items")
        Forms.frm_stock_item.txt_item.Text = "No group"
        Assert.Equal({"Choose the group and enter the item name."}, Ui.Shown(Sub() Forms.frm_stock_item.btn_save.PerformClick()))
        Ui.OpenMenu("Suppliers")
        Dim s = Forms.frm_supplier
        s.txt_name.Text = "Kerala Traders"
        s.txt_gst.Text = "32ABCDE"
        Assert.Equal({"Saved."}, Ui.Shown(Sub() s.btn_save.PerformClick()))
        Assert.Equal("32ABCDE", Scalar("select gst_no from suppliers s inner join entities e on e.ent_id=s.supplier_id where ent_name='Kerala Traders'"))
        s.txt_name.Text = "Kerala Traders"
        Assert.Equal({"Already exist."}, Ui.Shown(Sub() s.btn_save.PerformClick()))
    End Sub
End Class

' The shop Form4: browsing, choosing a bank account, buying.
Public Class ShopTests
    Private ReadOnly shop As Form4

    Public Sub New()
        GameFolder.Fresh()
        ' Account is shared state that tests assign directly, so it is cleared before each new
        ' shop.
        Account = ""
        shop = New Form4()
        shop.Show()
    End Sub

    Private Function Cell(ByVal db As String, ByVal col As Integer, ByVal row As Integer) As String
        Activ(db)
        Cell = MiveLix_IV.ReadCell("", col, row)
        MiveLix_IV.OffConnect()
    End Function

    <Fact>
    Public Sub ListsACategoryAndShowsAnItemsStats()
        shop.ListBox5.SelectedIndex = 0
        ' The category holds one item: its name, padded to a fixed width, then its price of 200.
        Assert.Equal({"Файрвол" & Space(14) & "200"}, shop.ListBox5.Items.Cast(Of String).ToArray())
        shop.ListBox5.SelectedIndex = 0
        Assert.StartsWith("Воля:      10 Cпособности:   0", shop.Label1.Text)
        Assert.Contains("Пасивность: 3", shop.Label1.Text)
    End Sub

    <Fact>
    Public Sub AccountIsChosenOnlyWithItsLoginAndPassword()
        shop.Button3.PerformClick()
        Assert.Equal(3, shop.ListBox6.Items.Count)
        shop.ListBox6.SelectedIndex = 1
        ' The two replies go in order into the dialogs' text boxes, login first and then password.
        ' The final dialog is the refusal.
        Dim seen = Answer(Sub() Mouse(shop.ListBox6, "OnMouseClick"), "petr", "000")
        Assert.Equal("логин или пароль неверны !", seen.Last())
        Assert.Equal("", Account)
        Answer(Sub() Mouse(shop.ListBox6, "OnMouseClick"), "petr", "777")
        Assert.Equal("40817-0002", Account)
        ' A correct login selects account 40817-0002 and hides the account panel.
        Assert.False(shop.Panel3.Visible)
    End Sub

    <Fact>
    Public Sub BuyChargesTheAccountAndInstallsTheFileForAMember()
        Account = "40817-0001"
        shop.ListBox1.SelectedIndex = 0
        shop.ListBox1.SelectedIndex = 0
        shop.CheckBox1.Checked = True
        shop.ListBox7.SelectedIndex = 0
        ' Picks Zero, the first member, as the owner of the purchase.
        Mouse(shop.ListBox7, "OnMouseDoubleClick")
        shop.Button1.PerformClick()
        Assert.Equal("4900", Cell("bank", 4, 1))
        Dim file As String = Cell("files_t", 1, 1)
        ' The new file is named after its category, with four digits from 0 to 8.
        Assert.Matches("^Троян_[0-8]{4}$", file)
        Assert.Equal("bin", Cell("files_t", 3, 1))
        ' The bought file is installed right away, into both its files_t row and Zero's slot 1.
        Assert.Equal("0:0:0:0:0:3:0*Zero*" & file, Cell("files_t", 4, 1))
        Activ("player_t")
        Assert.Equal("0:0:0:0:0:3:0*Zero*" & file, MiveLix_IV.ReadTab("", 2, 1, 17))
        Assert.True(shop.Panel9.Visible)
    End Sub

    <Fact>
    Public Sub PurchaseIsRefusedWithoutMoneyAndOnAFrozenAccount()
        shop.ListBox1.SelectedIndex = 0
        shop.ListBox1.SelectedIndex = 2
        Account = "40817-0002"
        Assert.Equal({"У вас нехватает денег чтобы оплатить товар"}, Answer(Sub() shop.Button1.PerformClick()))
        ' With too little money the balance of 1200 is left untouched.
        Assert.Equal("1200", Cell("bank", 4, 2))
        Account = "40817-0003"
        Assert.Equal({"Это счёт заморожен !"}, Answer(Sub() shop.Button1.PerformClick()))
        ' A frozen account is also deselected.
        Assert.Equal("", Account)
        Activ("files_t")
        Assert.Equal("0", MiveLix_IV.Status(7))
    End Sub

    <Fact>
    Public Sub PurchaseForNoMemberIsRefusedBeforeTheCharge()
        Account = "40817-0001"
        shop.ListBox1.SelectedIndex = 0
        shop.ListBox1.SelectedIndex = 0
        shop.CheckBox1.Checked = True
        ' CheckBox1 asks to install for a member, but none is chosen in ListBox7. The purchase is
        ' refused before any charge.
        Assert.Equal({"Не указан хакер в списке !"}, Answer(Sub() shop.Button1.PerformClick()))
        Assert.Equal("5000", Cell("bank", 4, 1))
        Activ("files_t")
        Assert.Equal("0", MiveLix_IV.Status(7))
        Assert.False(shop.Panel9.Visible)
    End Sub
End Class

Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' The login store of 002 on a SQLite file in a temp folder, run the way 006 saves and reads logins.
''' </summary>
<TestFixture>
Public Class CLTests
    Private dir As String
    Private cl As CL

    <SetUp>
    Public Sub MakeStore()
        dir = Path.Combine(Path.GetTempPath(), "cltest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        cl = New CL(Path.Combine(dir, "CLogins.db3"))
        Assert.IsTrue(cl.CreateDB().Result, "table created")
    End Sub

    <TearDown>
    Public Sub DropStore()
        Try
            Directory.Delete(dir, True)
        Catch
        End Try
    End Sub

    Private Sub AddThree()
        Assert.IsTrue(cl.InsertNewLogin(Enums.CloudsEnum.Mediafire, "ann", "pw1", Nothing, Nothing, Nothing, Nothing).Result)
        Threading.Thread.Sleep(20)
        Assert.IsTrue(cl.InsertNewLogin(Enums.CloudsEnum.Mediafire, "bob", "pw2", Nothing, Nothing, Nothing, Nothing).Result)
        Assert.IsTrue(cl.InsertNewLogin(Enums.CloudsEnum.DropBox, Nothing, Nothing, "tok-1", Nothing, Nothing, Nothing).Result)
    End Sub

    <Test>
    Public Sub CreateDB_AgainOnExistingFile_False()
        Assert.IsFalse(cl.CreateDB().Result)
    End Sub

    <Test>
    Public Sub AddThree_LastLoginPerCloud()
        AddThree()
        Dim m = cl.CheckIfTheresLogins(Enums.CloudsEnum.Mediafire, "Selected").Result
        Assert.IsTrue(m.NotNull)
        Assert.AreEqual(2, m.List.Count)
        Assert.AreEqual("bob", m.MaxDate.LoginDetails.Username)
        Assert.AreEqual("pw2", m.MaxDate.LoginDetails.Password)
        Dim d = cl.CheckIfTheresLogins(Enums.CloudsEnum.DropBox, "Selected").Result
        Assert.AreEqual("tok-1", d.MaxDate.LoginDetails.Token)
        Assert.IsNull(d.MaxDate.LoginDetails.Username, "Dropbox keeps only the token")
        Dim row = cl.GetLastLogin(Enums.CloudsEnum.DropBox, "Selected").Result
        Assert.AreEqual(Enums.CloudsEnum.Dropbox, row.CloudID)
        ' Nothing stored for this cloud, or under another note.
        Assert.IsFalse(cl.CheckIfTheresLogins(Enums.CloudsEnum.Box, "Selected").Result.NotNull)
        Assert.IsNull(cl.GetLastLogin(Enums.CloudsEnum.Mediafire, "Other").Result)
    End Sub

    <Test>
    Public Sub ListAndStatistics()
        AddThree()
        Dim l = cl.GetLoginsList(Enums.CloudsEnum.Mediafire).Result
        CollectionAssert.AreEquivalent({"ann", "bob"}, l.Select(Function(v) JsonConvert.DeserializeObject(Of Enums.LoginInfo)(v.LoginDetails).Username).ToArray)
        Assert.AreEqual(3, cl.GetTableStatistics().Result.Count)
        Assert.IsTrue(cl.CheckIfCloudHasLogins(Enums.CloudsEnum.DropBox).Result)
        Assert.IsFalse(cl.CheckIfCloudHasLogins(Enums.CloudsEnum.Yandex).Result)
    End Sub

    <Test>
    Public Sub UpdateLogin_ChangesOneRow()
        AddThree()
        Dim row = cl.GetLoginsList(Enums.CloudsEnum.DropBox).Result.Single
        row.LoginDetails = JsonConvert.SerializeObject(New Enums.LoginInfo With {.Token = "tok-2"}, Formatting.Indented)
        Assert.IsTrue(cl.UpdateLogin(row).Result)
        Assert.AreEqual("tok-2", cl.CheckIfTheresLogins(Enums.CloudsEnum.DropBox, "Selected").Result.MaxDate.LoginDetails.Token)
        Assert.IsFalse(cl.UpdateLogin(Nothing).Result)
        Assert.IsFalse(cl.UpdateLogin(New Enums.CloudsLoginTB With {.ID = 999, .CloudID = Enums.CloudsEnum.Box}).Result, "no such row")
    End Sub

    <Test>
    Public Sub DeleteLogin_RemovesOneRow()
        AddThree()
        Dim rows = cl.GetLoginsList(Enums.CloudsEnum.Mediafire).Result
        Assert.IsTrue(cl.DeleteLogin(rows(0)).Result)
        Assert.AreEqual(1, cl.GetLoginsList(Enums.CloudsEnum.Mediafire).Result.Count)
        Assert.AreEqual(rows(1).ID, cl.GetLoginByID(rows(1).ID).Result.ID)
        Assert.IsFalse(cl.DeleteLogin(rows(0)).Result, "already gone")
    End Sub

    <Test>
    Public Sub SameLoginTwice_IsDuplicate_NotStored()
        AddThree()
        Assert.IsFalse(cl.InsertNewLogin(Enums.CloudsEnum.Mediafire, "ann", "pw1", Nothing, Nothing, Nothing, Nothing).Result)
        Assert.AreEqual(2, cl.GetLoginsList(Enums.CloudsEnum.Mediafire).Result.Count)
        Dim json = cl.GetLoginsList(Enums.CloudsEnum.DropBox).Result(0).LoginDetails
        Assert.IsTrue(cl.CheckIfLoginDetailsDuplicate(Enums.CloudsEnum.DropBox, json).Result)
        Assert.IsTrue(cl.IsExistingSameLogin(Enums.CloudsEnum.DropBox, json).Result)
        Assert.IsFalse(cl.CheckIfLoginDetailsDuplicate(Enums.CloudsEnum.Yandex, json).Result, "other cloud")
    End Sub

    <Test>
    Public Sub CheckForLastLogins_FillsEachCloud()
        AddThree()
        Assert.IsTrue(cl.InsertNewLogin(Enums.CloudsEnum.ZohoDocs, Nothing, Nothing, "z-tok", Nothing, Nothing, Nothing).Result)
        Assert.IsTrue(cl.InsertNewLogin(Enums.CloudsEnum.Gett, "g@x.org", "gpw", "gkey", Nothing, Nothing, Nothing).Result)
        Dim ll = cl.CheckForLastLogins().Result
        Assert.AreEqual("bob", ll.MediaFire_User)
        Assert.AreEqual("tok-1", ll.Dropbox_Token)
        Assert.AreEqual("z-tok", ll.Zoho_Token)
        Assert.AreEqual("g@x.org", ll.Gett_Username)
        Assert.AreEqual("gpw", ll.Gett_Password)
        Assert.AreEqual("gkey", ll.Gett_APIKey)
        Assert.IsNull(ll.Yandex_Token)
    End Sub

    <Test>
    Public Sub InvalidCloudAndEmptyUser_EndAsTheCodeSays()
        ' A cloud outside the enum's cases stores a login with every field null.
        Assert.IsTrue(cl.InsertNewLogin(CType(77, Enums.CloudsEnum), "x", "y", "z", Nothing, Nothing, Nothing).Result)
        Dim bad = cl.CheckIfTheresLogins(CType(77, Enums.CloudsEnum), "Selected").Result
        Assert.IsNull(bad.MaxDate.LoginDetails.Username)
        Assert.IsNull(bad.MaxDate.LoginDetails.Token)
        ' An empty user with a password is stored as "" (006 saves when either field has text).
        Assert.IsTrue(cl.InsertNewLogin(Enums.CloudsEnum.Box, "", "pw", Nothing, Nothing, Nothing, Nothing).Result)
        Assert.AreEqual("", cl.CheckForLastLogins().Result.Box_User)
    End Sub
End Class

''' <summary>The rules the forms rest on, through Module2's registry procedures and frmAppearance.</summary>
Public Class RuleTests
    Private Const ShellIcons As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons"
    Private Const TestClass As String = "{00000000-0000-0000-0000-000000000001}"
    ''' <summary>
    ''' The path under HKCU Explorer\CLSID where the class-icon procedures keep TestClass's entries.
    ''' </summary>
    Private Const ClassKey As String = ExplorerKey & "\CLSID\" & TestClass

    <Fact>
    Public Sub SplitPathIndex_NegativeIdsMissingAndExtraCommas()
        ClearIconKeys()
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(ShellIcons)
        key.SetValue("10", "shell32.dll,-5")
        key.SetValue("11", "x.ico")
        key.SetValue("12", "a,b,c")
        key.SetValue("13", "y.dll,7")
        ' A negative number is not kept as written: -5 reads back as index 4.
        Assert.Equal({"shell32.dll", "4"}, getShellIconInfo("10"))
        ' With no comma the index defaults to "0".
        Assert.Equal({"x.ico", "0"}, getShellIconInfo("11"))
        ' Extra commas give more parts, and a middle part that is not a number reads as "0".
        Assert.Equal({"a", "0", "c"}, getShellIconInfo("12"))
        Assert.Equal({"y.dll", "7"}, getShellIconInfo("13"))
        ' A value that does not exist gives Nothing, not an empty array.
        Assert.Null(getShellIconInfo("14"))
    End Sub

    <Fact>
    Public Sub SaveSystemIcon_WritesTheClassOrTheShellIconButNotBoth()
        ClearIconKeys()
        ' Given both a class and a shell icon id, the procedure writes to neither place.
        saveSystemIcon("n", TestClass, "5", "", "a.ico", "1")
        Assert.Null(HKLM(ShellIcons, "5"))
        Assert.Null(Registry.CurrentUser.OpenSubKey(ClassKey))
        ' With only a shell icon id, the icon goes to HKLM Shell Icons as "file,index".
        saveSystemIcon("n", "", "5", "", "b.ico", "2")
        Assert.Equal("b.ico,2", HKLM(ShellIcons, "5"))
        ' With only a class, the icon becomes the default value of the class's DefaultIcon key.
        saveSystemIcon("n", TestClass, "", "", "c.ico", "3")
        Assert.Equal("c.ico,3", HKCU(ClassKey & "\DefaultIcon", ""))
        ' A named value carries the default along only where the default mirrors it.
        saveSystemIcon("n", TestClass, "", "Full", "d.ico", "4")
        ' The default keeps c.ico,3 because it did not mirror Full beforehand.
        Assert.Equal({"c.ico,3", "d.ico,4"}, {HKCU(ClassKey & "\DefaultIcon", ""), HKCU(ClassKey & "\DefaultIcon", "Full")})
        Registry.CurrentUser.CreateSubKey(ClassKey & "\DefaultIcon").SetValue("Empty", "c.ico,3")
        ' Empty was seeded equal to the default, so the default follows it to e.ico,5.
        saveSystemIcon("n", TestClass, "", "Empty", "e.ico", "5")
        Assert.Equal({"e.ico,5", "e.ico,5"}, {HKCU(ClassKey & "\DefaultIcon", ""), HKCU(ClassKey & "\DefaultIcon", "Empty")})
    End Sub

    <Fact>
    Public Sub DelSystemIcon_ResetsAMirroredDefaultAndKeepsANamedClass()
        ClearIconKeys()
        Dim icon As RegistryKey = Registry.CurrentUser.CreateSubKey(ClassKey & "\DefaultIcon")
        icon.SetValue("", "e.ico,5")
        icon.SetValue("Empty", "e.ico,5")
        icon.SetValue("Full", "f.ico,6")
        ' The default mirrored Empty, so deleting Empty resets it to shell32.dll,31; for Full the
        ' reset value is shell32.dll,32.
        delSystemIcon(TestClass, "", "Empty")
        Assert.Equal({"shell32.dll,31", Nothing}, {HKCU(ClassKey & "\DefaultIcon", ""), HKCU(ClassKey & "\DefaultIcon", "Empty")})
        icon.SetValue("", "f.ico,6")
        delSystemIcon(TestClass, "", "Full")
        Assert.Equal("shell32.dll,32", HKCU(ClassKey & "\DefaultIcon", ""))
        ' A class with a name loses only its icon; one without goes whole.
        Registry.CurrentUser.CreateSubKey(ClassKey).SetValue("", "名称")
        delSystemIcon(TestClass, "", "")
        Assert.Null(Registry.CurrentUser.OpenSubKey(ClassKey & "\DefaultIcon"))
        Assert.Equal("名称", HKCU(ClassKey, ""))
        Registry.CurrentUser.CreateSubKey(ClassKey & "\DefaultIcon").SetValue("", "g.ico,0")
        ' An empty name counts as no name, so the whole class key goes.
        Registry.CurrentUser.CreateSubKey(ClassKey).SetValue("", "")
        delSystemIcon(TestClass, "", "")
        Assert.Null(Registry.CurrentUser.OpenSubKey(ClassKey))
    End Sub

    <Fact>
    Public Sub DelSystemIconName_KeepsTheThreeDesktopClassesWithABlankName()
        ClearIconKeys()
        ' The first three IDs keep their Software\Classes\CLSID key with a blank name, while
        ' TestClass loses it; the Explorer\CLSID key goes for all four.
        For Each classID As String In {"{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "{208D2C60-3AEA-1069-A2D7-08002B30309D}", "{645FF040-5081-101B-9F08-00AA002F954E}", TestClass}
            SaveSystemIconName(classID, "新名称")
            DelSystemIconName(classID)
            Assert.Null(Registry.CurrentUser.OpenSubKey(ExplorerKey & "\CLSID\" & classID))
            If classID = TestClass Then
                Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Classes\CLSID\" & classID))
            Else
                Assert.Equal("", HKCU("Software\Classes\CLSID\" & classID, ""))
            End If
        Next
    End Sub

    ''' <summary>Spacings outside 1..200 show as 200; each pixel is 15 twips below -375.</summary>
    <Fact>
    Public Sub SpacingMapping_RangeEndsAndRegistryValues()
        ' 250 lies outside 1..200 and shows as 200; 1 is kept as it is.
        SystemParametersInfo(SPI_ICONHORIZONTALSPACING, 250, 0L, 3)
        SystemParametersInfo(SPI_ICONVERTICALSPACING, 1, 0L, 3)
        Using frm As New frmAppearance
            frm.Show()
            Assert.Equal({200D, 1D}, {frm.nudHorizontalSpacing.Value, frm.nudIconVerticalspacing.Value})
            Answering(Sub() frm.btnApply.PerformClick(), Answer(DialogResult.OK))
        End Using
        Dim metrics As String = "Control Panel\Desktop\WindowMetrics"
        ' 200 maps to -375 - 15 * 199 = -3360, and 1 to -375.
        Assert.Equal({"-3360", "-375"}, {HKCU(metrics, "IconSpacing"), HKCU(metrics, "IconVerticalSpacing")})
    End Sub
End Class

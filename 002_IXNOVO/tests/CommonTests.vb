Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

''' <summary>modCom: the stored passwords' encoding, the access rights and the saved window sizes.</summary>
<Collection("System")>
Public Class CommonTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    <Fact>
    Public Sub CodedTextReadsBackAndPlainTextStaysAsItIs()
        For Each text As String In {"master", "Zażółć gęślą jaźń " & New String("x"c, 200)}
            Dim code As String = modCom.funCode(text)
            Assert.NotEqual(text, code)
            Assert.Equal(text, modCom.funUnCode(code))
        Next
        Assert.Equal(TestDatabases.SystemConnectionString, modCom.funUnCode(TestDatabases.SystemConnectionString))
    End Sub

    <Fact>
    Public Sub AccessIsGrantedByTheUsersLevel()
        ' An access point as the access details manager writes it: levels 3 and 9.
        Dim point As New clsLevelAccessDetails With {.FrameName = "frmAccessDetails", .ControlName = "cbtDelete", .L3 = True}
        Assert.Equal(1, point.UpdateNew())
        Dim cs As String = Db.System.VesselsConnectionString
        Assert.True(modCom.GetAccessGranted("frmAccessDetails", "cbtDelete", "3", cs))
        Assert.False(modCom.GetAccessGranted("frmAccessDetails", "cbtDelete", "2", cs))
        ' A point with no row grants the administrator only.
        Assert.True(modCom.GetAccessGranted("frmAccessDetails", "cbtNew", "9", cs))
        Assert.False(modCom.GetAccessGranted("frmAccessDetails", "cbtNew", "8", cs))
    End Sub

    <Fact>
    Public Sub FormSizeIsRestored()
        Using frame As New Form With {.Name = "frmVoyagesManager", .Bounds = New Rectangle(120, 90, 640, 480)}
            modCom.SaveFormSize(frame, New modCls.clsFrameInternalSettings With {.Position1 = 250})
        End Using
        Using frame As New Form With {.Name = "frmVoyagesManager"}
            Assert.Equal(250, modCom.GetFormSize(frame, False).Position1)
            Assert.Equal(New Rectangle(120, 90, 640, 480), frame.Bounds)
        End Using
        ' A dialog takes back its size, but keeps the place its start position gives.
        Using dialog As New Form With {.Name = "frmVoyagesManager", .Location = New Point(10, 20)}
            modCom.GetFormSize(dialog, True)
            Assert.Equal(New Rectangle(10, 20, 640, 480), dialog.Bounds)
        End Using
    End Sub
End Class

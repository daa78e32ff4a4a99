Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class UCNFSeTests
    <Fact>
    Public Sub MostraVersaoEBuild()
        Using form As New Form, uc As New UCNFSe
            form.Controls.Add(uc)
            form.Show()
            Assert.Equal("2.3", uc.GetVersio())
            Assert.Equal(38, uc.GetBuild())
            ' The control sits on a shown form because Visible reads False while any parent is
            ' hidden, so without Show no child's text would pass the filter. The version and the
            ' build must each be the text of a visible child.
            Dim textos = uc.Controls.Cast(Of Control).Where(Function(c) c.Visible).Select(Function(c) c.Text).ToList()
            Assert.Contains("2.3", textos)
            Assert.Contains("38", textos)
        End Using
    End Sub

    Private Shared Sub ChamarComo(atributo As Type)
        ' Single throws unless exactly one static method of UCNFSe carries the attribute. That
        ' method is invoked with the control's Type, the argument COM registration hooks receive.
        Dim metodo = GetType(UCNFSe).GetMethods(BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).
            Single(Function(m) m.IsDefined(atributo, False))
        metodo.Invoke(Nothing, {GetType(UCNFSe)})
    End Sub

    <Fact>
    Public Sub RegistroComoControleActiveX()
        Dim chave = "CLSID\{" & UCNFSe.ClassId & "}"
        ChamarComo(GetType(ComRegisterFunctionAttribute))
        Using clsid = Registry.ClassesRoot.OpenSubKey(chave)
            Assert.NotNull(clsid.OpenSubKey("Control"))
            ' MiscStatus is compared as an exact decimal string, and TypeLib as the assembly's
            ' Guid attribute in braces.
            Assert.Equal("131457", clsid.OpenSubKey("MiscStatus").GetValue(""))
            Dim typeLib = CType(Attribute.GetCustomAttribute(GetType(UCNFSe).Assembly, GetType(GuidAttribute)), GuidAttribute).Value
            Assert.Equal("{" & typeLib & "}", clsid.OpenSubKey("TypeLib").GetValue(""))
            Dim versao = GetType(UCNFSe).Assembly.GetName().Version
            Assert.Equal(versao.Major & "." & versao.Minor, clsid.OpenSubKey("Version").GetValue(""))
        End Using
        ChamarComo(GetType(ComUnregisterFunctionAttribute))
        Using clsid = Registry.ClassesRoot.OpenSubKey(chave)
            ' Unregistering must leave the CLSID key itself in place with no subkeys. If the key
            ' were deleted, OpenSubKey would give Nothing and GetSubKeyNames would throw.
            Assert.Empty(clsid.GetSubKeyNames())
        End Using
    End Sub

    <Fact>
    Public Sub CliqueEDuploClique()
        Using uc As New UCNFSe
            Dim eventos As New List(Of String)
            AddHandler uc.Click, Sub() eventos.Add("Click")
            AddHandler uc.DblClick, Sub() eventos.Add("DblClick")
            Dim tipo = GetType(Control)
            ' OnClick and OnDoubleClick are protected on Control, so reflection raises the events
            ' without a mouse. The control's own DblClick event must follow from OnDoubleClick.
            tipo.GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(uc, {EventArgs.Empty})
            tipo.GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(uc, {EventArgs.Empty})
            Assert.Equal({"Click", "DblClick"}, eventos)
        End Using
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub FocoSaindoDeUmFilhoValida(cancelar As Boolean)
        Using uc As New UCNFSe, painel As New Panel, texto As New TextBox
            uc.Controls.Add(painel)
            painel.Controls.Add(texto)
            uc.ActiveControl = texto
            Dim eventos As New List(Of String)
            AddHandler uc.Leave, Sub() eventos.Add("Leave")
            AddHandler uc.Validating, Sub(s, e)
                                          eventos.Add("Validating")
                                          e.Cancel = cancelar
                                      End Sub
            AddHandler uc.Validated, Sub() eventos.Add("Validated")
            ' Losing focus in a grandchild that is the ActiveControl must make the control raise
            ' Leave and then Validating. Validated follows only when the handler left Cancel
            ' unset.
            GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(texto, {EventArgs.Empty})
            Assert.Equal(If(cancelar, {"Leave", "Validating"}, {"Leave", "Validating", "Validated"}), eventos)
        End Using
    End Sub
End Class

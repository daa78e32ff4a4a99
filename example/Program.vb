''' <summary>
''' Does what a hosting VB6 form does: puts a UCNFSe on a form, shows it, reports its Click and
''' DblClick, and runs one job through the control, printing what the control gives back.
''' </summary>
Module Program
    ''' <summary>
    ''' WithEvents lets the Handles clauses of uc_Click and uc_DblClick attach to whatever control
    ''' is assigned to uc, so they start working once Main creates the control.
    ''' </summary>
    Private WithEvents uc As UCNFSe
    ''' <summary>
    ''' Exit code handed back by Main: it stays 0 when every step succeeds and becomes 1 after any
    ''' failure; usage errors return 2 before this is read.
    ''' </summary>
    Private resultado As Integer = 0

    Private Const Uso As String =
        "Uso: Example sign CIDADE ARQUIVO TAG" & vbLf &
        "     Example check ARQUIVO" & vbLf &
        "     Example OPERACAO CIDADE ARQUIVO [TAG] [--producao] [--cabecalho=XML] [--proxyUser=U] [--proxyPassword=S]" & vbLf &
        "OPERACAO: EnviarLoteRPS, ConsultaLoteRPS, ConsultaNfse, ConsultaNfseRPS, ConsultaSituacaoLoteRPS, Cancelar"

    ''' <summary>
    ''' These names are both the accepted operation words and the method names later invoked on Ws
    ''' by name, so each entry must match a Ws method exactly.
    ''' </summary>
    Private ReadOnly operacoes() As String = {"EnviarLoteRPS", "ConsultaLoteRPS", "ConsultaNfse", "ConsultaNfseRPS", "ConsultaSituacaoLoteRPS", "Cancelar"}

    Function Main(ByVal args() As String) As Integer
        ' Options beginning with "--" are split off first, so they may appear anywhere and do not
        ' count toward the arity check below.
        Dim opcoes = args.Where(Function(a) a.StartsWith("--")).ToArray()
        Dim pos = args.Where(Function(a) Not a.StartsWith("--")).ToArray()
        ' Only the positional count is checked. For example, "ConsultaNfse BH lote.xml --producao"
        ' gives three positionals and one option and passes, and adding a TAG makes four, which
        ' signs the file before sending it.
        Dim valido = pos.Length > 0 AndAlso (
            (pos(0) = "sign" AndAlso pos.Length = 4) OrElse
            (pos(0) = "check" AndAlso pos.Length = 2) OrElse
            (operacoes.Contains(pos(0)) AndAlso (pos.Length = 3 OrElse pos.Length = 4)))
        If Not valido Then
            Console.Error.WriteLine(Uso)
            Return 2
        End If

        Dim form As New Form With {.Text = "InteropNFSe"}
        uc = New UCNFSe
        form.Controls.Add(uc)
        ' Running in Shown starts the job only after the form and its control are displayed and
        ' the message loop is running. Closing the form afterwards ends Application.Run, so Main
        ' can return.
        AddHandler form.Shown, Sub()
                                   Executar(pos, opcoes)
                                   form.Close()
                               End Sub
        Application.Run(form)
        Return resultado
    End Function

    Private Sub Executar(ByVal pos() As String, ByVal opcoes() As String)
        Console.WriteLine("InteropNFSe " & uc.GetVersio() & " build " & uc.GetBuild())
        Dim ok As Boolean
        Select Case pos(0)
            Case "sign"
                uc.SetCidade(pos(1))
                ok = uc.XmlSigner.SignFromFile(pos(2), pos(3))
                Mostrar(ok, uc.XmlSigner.xmlSigned, uc.XmlSigner.msgError)
            Case "check"
                Try
                    ok = uc.XmlSigner.IsValidXML(pos(1))
                    Console.WriteLine(ok)
                Catch ex As Exception
                    Mostrar(False, Nothing, ex.Message)
                End Try
            Case Else
                uc.SetCidade(pos(1))
                ' When Ws is still Nothing after SetCidade, the job stops here and reports that
                ' the city is not served.
                If uc.Ws Is Nothing Then
                    Mostrar(False, Nothing, "Cidade não atendida: " & pos(1))
                    Return
                End If
                Dim xml As String
                ' With four positionals the file is signed with TAG and the signed text is sent.
                ' With three, the file's text is sent unchanged.
                If pos.Length = 4 Then
                    If Not uc.XmlSigner.SignFromFile(pos(2), pos(3)) Then
                        Mostrar(False, Nothing, uc.XmlSigner.msgError)
                        Return
                    End If
                    xml = uc.XmlSigner.xmlSigned
                Else
                    Try
                        xml = File.ReadAllText(pos(2))
                    Catch ex As Exception
                        Mostrar(False, Nothing, ex.Message)
                        Return
                    End Try
                End If
                For Each opcao In opcoes
                    ' IndexOf returns -1 when there is no "=", so Substring(0) keeps the whole
                    ' option. In "--cabecalho=X", "=" sits at index 11, so the value is "X".
                    Dim valor = opcao.Substring(opcao.IndexOf("=") + 1)
                    ' Options are set on Ws only after the city check, because they write its
                    ' fields. An unrecognised option is ignored.
                    If opcao = "--producao" Then uc.Ws.isHomologacao = False
                    If opcao.StartsWith("--cabecalho=") Then uc.Ws.cabecalho = valor
                    If opcao.StartsWith("--proxyUser=") Then uc.Ws.proxyUser = valor
                    If opcao.StartsWith("--proxyPassword=") Then uc.Ws.proxyPassword = valor
                Next
                ' Late-bound call: the method named by the operation word receives the XML as its
                ' only argument, and its return value is converted to Boolean.
                ok = CBool(CallByName(uc.Ws, pos(0), CallType.Method, xml))
                Mostrar(ok, uc.Ws.xmlOut, uc.Ws.msgError)
        End Select
        ' For "check", a False validation result reaches the exit code only here, because Mostrar
        ' is not called on that path.
        If Not ok Then resultado = 1
    End Sub

    ''' <summary>
    ''' Prints ok, then the output XML on success or the message on failure, and records any failure
    ''' in the exit code.
    ''' </summary>
    Private Sub Mostrar(ByVal ok As Boolean, ByVal xml As String, ByVal msgError As String)
        If Not ok Then resultado = 1
        Console.WriteLine(ok)
        Console.WriteLine(If(ok, xml, msgError))
    End Sub

    Private Sub uc_Click() Handles uc.Click
        Console.WriteLine("Click")
    End Sub

    Private Sub uc_DblClick() Handles uc.DblClick
        Console.WriteLine("DblClick")
    End Sub
End Module

''' <summary>
''' Holds one shared program_definice instance P for program identity, web addresses and registry
''' value names. It also holds two module-wide flags that only act and blok set here. Field
''' initializers run in declaration order, so pid must be declared before the addresses that embed
''' it.
''' </summary>
Module _program
    Public P As New program_definice
    Public reg_act As Boolean = False '-prom. jestli je program aktivovan
    Public reg_blok As Boolean = False '-prom. jestli je reg blokovana
    Class program_definice
        Public id_programu As Integer = 125
        Public klic As Integer = 705402
        Public pid As String = "image-resizer"
        Public reg_CR_key As String = "RDOFile"
        Public www_page As String = "http://www.vendor.example/"
        Public www_act As String = "http://www.vendor.example/?pg=aktivace&rn=" '---------overeni registrace
        ''' <summary>
        ''' The address is built once, when P is constructed, so a later change to pid leaves it
        ''' unchanged.
        ''' </summary>
        Public www_help As String = "http://www.vendor.example/?pg=programy&id=" & pid & "&cat=napoveda"
        Public www_programu As String = "http://www.vendor.example/?pg=programy&id=" & pid  '-----odkaz na o produktu
        Public Sub act()
            reg_act = True
        End Sub
        Public Sub blok()
            reg_blok = True
        End Sub
        ''' <summary>
        ''' No As clause, so this returns Object; the &amp; concatenation still yields text such as
        ''' "1.4".
        ''' </summary>
        Public Function verze()
            verze = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        End Function
        '-------------------------------------------------promene pro nastaveni a registry
        Public reg_var_gulf = "Gulf"
        ''' <summary>
        ''' Declared without As, so these fields are typed Object although they hold strings.
        ''' </summary>
        Public reg_var_template = "Template"
        Public reg_var_size = "Size"
        Public reg_var_filesystem = "FileSystem"
        Public reg_var_docking = "Docking"
        Public reg_program_key As String = ""
        Public reg_file_sys As String = ""
        Public reg_file_prg As String = ""
    End Class
End Module

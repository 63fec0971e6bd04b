''' <summary>
''' Runs xunit's console runner inside this program, so that frmLogon's Command() reads this
''' program's empty command line and not the runner's arguments.
''' </summary>
Module modTestMain
    Function Main() As Integer
        Dim strTests As String = GetType(modTestMain).Assembly.Location

        Return AppDomain.CurrentDomain.ExecuteAssembly( _
            IO.Path.Combine(IO.Path.GetDirectoryName(strTests), "xunit.console.exe"), _
            {strTests, "-noshadow", "-noappdomain", "-parallel", "none"})
    End Function
End Module

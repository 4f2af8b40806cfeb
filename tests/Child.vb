''' <summary>
''' The test program's own start, for tests whose end closes the program: FmMain's FormClosed ends
''' the process. Runs the scenario named Class.Method (a Shared Sub taking the FmMain) once FmMain
''' has loaded as the program's main form (no trial notice), under the HOME that the parent test
''' gave.
''' </summary>
Public Module Child
    <STAThread()>
    Public Sub Main(ByVal args() As String)
        VellaLix.My.Settings.NODISP_NOTE = True
        Dim f As FmMain = VellaLix.My.MyProject.Forms.FmMain
        Dim names() As String = args(0).Split("."c)
        AddHandler f.Shown, Sub() f.BeginInvoke(New MethodInvoker(Sub() Type.GetType("VellaLix.Tests." & names(0)).GetMethod(names(1)).Invoke(Nothing, New Object() {f})))
        Application.Run(f)
    End Sub
End Module

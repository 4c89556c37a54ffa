''' <summary>
''' Starts the Head of Accounts window as the accounting program's menu would: it sets the
''' session values from App.config, with this program's folder as the component folder.
''' </summary>
Public Module StartMain
    Public Sub SetSession()
        Dim settings As System.Collections.Specialized.NameValueCollection = ConfigurationManager.AppSettings
        sComponentPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        dsnCompType = settings("dsnCompType")
        dsnCompStr = settings("dsnCompStr")
        sCompName = settings("sCompName")
        scompnameprint = settings("scompnameprint")
        sUserId = settings("sUserId")
        sAccess = settings("sAccess")
        sMenudesc = settings("sMenudesc")
        sFindctrlcode = ""
    End Sub

    <STAThread()> _
    Public Sub Main()
        SetSession()
        Application.Run(New GLTREECTRL.GLTreeCtrl)
    End Sub
End Module

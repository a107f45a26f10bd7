Namespace LANwriter
Public Class SystemSettings
    Inherits System.Web.UI.Page

    Protected WithEvents usrctrlErrMsg As Global.LANwriter.ErrMsg

    Protected WithEvents buttonSave As Global.System.Web.UI.WebControls.Button

    Protected WithEvents literalJavaScriptUSB As Global.System.Web.UI.WebControls.Literal

    Protected WithEvents ahrefDownloadFile2 As Global.System.Web.UI.HtmlControls.HtmlAnchor

    Protected WithEvents ahrefDownloadFile As Global.System.Web.UI.HtmlControls.HtmlAnchor

    Protected WithEvents linkbuttonDisableUSB As Global.System.Web.UI.WebControls.LinkButton

    Protected WithEvents labelReportDate As Global.System.Web.UI.WebControls.Label

    Protected WithEvents trDate3 As Global.System.Web.UI.HtmlControls.HtmlTableRow

    Protected WithEvents dropdownlistCDDriveLetter As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents dropdownlistPenDriveLetter As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents dtformat As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents textFrom As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents dropdownlistCDCapacity As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents dropdownlistPenDriveCapacity As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents textCDCopies As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textPenCopies As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textFTPUpload As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents linkbuttonServers As Global.System.Web.UI.WebControls.LinkButton

    Protected WithEvents textLocationImage As Global.System.Web.UI.HtmlControls.HtmlInputFile

    Protected WithEvents imgphoto As Global.System.Web.UI.HtmlControls.HtmlImage

    Protected WithEvents textCDSpeed As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textPath As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents dropdownlistSpeed As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents buttonRestore As Global.System.Web.UI.WebControls.Button

    Protected WithEvents buttonBackup As Global.System.Web.UI.WebControls.Button

    Protected WithEvents textUpload As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents textBackup As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents textSMTP As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents checkboxSendMail As Global.System.Web.UI.WebControls.CheckBox

    Protected WithEvents textArchiveBackupPath As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents textCDMaxRewrites As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents buttonRefreshCDList As Global.System.Web.UI.WebControls.Button

    Protected WithEvents buttonRefreshPenList As Global.System.Web.UI.WebControls.Button

    Protected WithEvents dropdownlistDateFormat As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents textCDQueue As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textPenQueue As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents buttonTest As Global.System.Web.UI.WebControls.Button

    Protected WithEvents textUserNameLength As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textPasswordLength As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents dropdownlistPageSize As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents dtformatConstant As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents textFromConstant As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textPenMaxRewrites As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents checkboxTime As Global.System.Web.UI.WebControls.CheckBox

    Protected WithEvents labelRemote As Global.System.Web.UI.WebControls.Label

    Protected WithEvents textFTPActive As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textFTPQueue As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textDomainPassword As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents textDomainPasswordConfirm As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents textMachineName As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents buttonTestDomain As Global.System.Web.UI.WebControls.Button

    Protected WithEvents checkboxEnableDomainAuthentication As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    Protected WithEvents textDomain As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents textDomainUserID As Global.System.Web.UI.HtmlControls.HtmlInputText

    Protected WithEvents literalJavaScript As Global.System.Web.UI.WebControls.Literal

    Protected WithEvents literalJavaScriptDomain As Global.System.Web.UI.WebControls.Literal

End Class
End Namespace

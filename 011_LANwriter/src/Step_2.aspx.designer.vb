Option Strict On
Option Explicit On


Partial Public Class Step_2

    '''<summary>
    '''textboxDescription control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textboxDescription As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''textProject control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textProject As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''textHidden control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''radiobuttonCD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents radiobuttonCD As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''radiobuttonPen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents radiobuttonPen As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''radiobuttonFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents radiobuttonFTP As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''tdCD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdCD As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''divCDActive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divCDActive As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divCDInActive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divCDInActive As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''tdPen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdPen As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''divPenActive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divPenActive As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divPenInActive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divPenInActive As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''tdFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdFTP As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''divFTPActive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divFTPActive As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divFTPInActive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divFTPInActive As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''labelWritten control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelWritten As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''labelDateTime control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelDateTime As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''radiobuttonNoArchive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents radiobuttonNoArchive As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''textDVDName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textDVDName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''textCopies control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textCopies As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''buttonCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonBurnLater control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonBurnLater As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonSubmit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonSubmit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''tdButtons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdButtons As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''buttonSaveJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonSaveJob As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonCloseJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonCloseJob As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''tdEditJobButtons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdEditJobButtons As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''radiobuttonMasterFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents radiobuttonMasterFTP As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''radiobuttonSelfFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents radiobuttonSelfFTP As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''dropdownFTPServers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownFTPServers As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''textFTPFolder2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textFTPFolder2 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''imagebuttonClearFolder2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonClearFolder2 As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''textboxSelfFtpServerName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textboxSelfFtpServerName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''textboxSelfFtpUserName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textboxSelfFtpUserName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''textboxSelfFtppassword control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textboxSelfFtppassword As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''textFTPFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textFTPFolder As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''imagebuttonSelectDefaultFile control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonSelectDefaultFile As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''imagebuttonClearFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonClearFolder As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''textDisplayName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textDisplayName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''trMasterFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trMasterFTP As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trOtherFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trOtherFTP As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trCopies control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trCopies As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''labelNoFTPs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelNoFTPs As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''trNoFTPs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trNoFTPs As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trArchive control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trArchive As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''tdPageTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdPageTitle As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''tdWritingOptionFirstRowFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdWritingOptionFirstRowFTP As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''tdWritingOptionFirstRowPenCD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdWritingOptionFirstRowPenCD As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''trClearFolder2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trClearFolder2 As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trClearFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trClearFolder As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''hrefExplorer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hrefExplorer As Global.System.Web.UI.HtmlControls.HtmlAnchor

    '''<summary>
    '''literalExplore control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalExplore As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''literalJavaScript control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScript As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''dropdownlistAppErr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistAppErr As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dropdownlistAppErrFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistAppErrFTP As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dropdownlistBackUpOptions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistBackUpOptions As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''linkbuttonSelectMasterFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSelectMasterFolder As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonSelectDefaultFile control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSelectDefaultFile As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''imagebuttonSelectFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonSelectFolder As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''linkbuttonSelectFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSelectFolder As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''imagebuttonSelectFTPFolder2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonSelectFTPFolder2 As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''linkbuttonSelectFTPFolder2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSelectFTPFolder2 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''labelNoFTPsWithNoSelfFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelNoFTPsWithNoSelfFTP As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''tdRadioButtonsCell control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdRadioButtonsCell As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''SubmitButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SubmitButton As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''textHiddenJobFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenJobFolder As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''buttonShowInvaliFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonShowInvaliFiles As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''usrctrlErrMsg control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usrctrlErrMsg As Global.LANwriter.ErrMsg
End Class

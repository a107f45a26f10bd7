/*
 * Holds the attributes of one directory user account. After ADSIObject.Initialize has turned a
 * search result into its XML document, the ProcessUserData override copies the first value of
 * name, displayname, givenname, sn, initials, whencreated and mail into the fields behind the
 * read-only properties. A missing attribute leaves an empty string. The InitializeFor methods
 * return a single value instead and never call ProcessUserData, so these properties stay empty
 * after them.
 */
using System.DirectoryServices;

namespace ASPNet_App
{
	public class ADSIUser:ADSIObject
	{
		public ADSIUser() {}
		public string LoginID
		{
			get{return m_strLoginID;}
		}
		public string DisplayName
		{
			get{return m_strDisplayName;}
		}
		public string FirstName
		{
			get{return m_strFirstName;}
		}
		public string Emailid
		{
			get{return m_strEmailid;}
		}
		public string LastName
		{
			get{return m_strLastName;}
		}
		public string MiddleName
		{
			get{return m_strMiddleName;}
		}
		public string UserSID
		{
			get{return m_strSID;}
		}
		public string CreationDate
		{
			get{return m_strDateCreated;}
		}
		
		protected override void ProcessUserData()
		{
			if(m_obPropertiesDoc==null)
				return ;
			// LoginID is read from the name attribute, not from samaccountname.
			GetNodeValue("//adsi_object/name",ref m_strLoginID);
			GetNodeValue("//adsi_object/displayname",ref m_strDisplayName);
			GetNodeValue("//adsi_object/givenname",ref m_strFirstName);
			GetNodeValue("//adsi_object/sn",ref m_strLastName);
			GetNodeValue("//adsi_object/initials",ref m_strMiddleName);
			GetNodeValue("//adsi_object/whencreated",ref m_strDateCreated);
			GetNodeValue("//adsi_object/mail",ref m_strEmailid);
		}
		private string m_strLoginID="";
		private string m_strFirstName="";
		private string m_strLastName=""; 
		private string m_strMiddleName="";
		private string m_strEmailid="";
		private string m_strDisplayName="";
		private string m_strSID="";
		private string m_strDateCreated="";
	}
}

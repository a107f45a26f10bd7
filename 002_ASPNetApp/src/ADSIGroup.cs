/*
 * Holds the attributes of one directory group. ADSIObject.Initialize fills the XML document from a
 * search result and then calls the ProcessUserData override. The override copies the first
 * matching element's text for cn, name, description, distinguishedname, whenchanged and
 * whencreated into the fields behind the read-only properties. An attribute missing from the entry
 * leaves its property as an empty string, because GetNodeValue swallows the failed lookup.
 */
using System.DirectoryServices;

namespace ASPNet_App
{
	public class ADSIGroup:ADSIObject
	{
		public ADSIGroup() {}
		public string CN
		{
			get{return m_strCN;}
		}
		public string Name
		{
			get{return m_strName;}
		}
		public string Description
		{
			get{return m_strDescription;}
		}
		public string DistinguishedName
		{
			get{return m_strDistinguishedName;}
		}
		public string CreattionDate
		{
			get{return m_strCreationDate;}
		}
		public string LastChangeDate
		{
			get{return m_strLastChangeDate;}
		}
		
		protected override void ProcessUserData()
		{
			if(m_obPropertiesDoc==null)
				return ;
			GetNodeValue("//adsi_object/description",ref m_strDescription);
			GetNodeValue("//adsi_object/distinguishedname",ref m_strDistinguishedName);
			GetNodeValue("//adsi_object/name",ref m_strName);
			GetNodeValue("//adsi_object/cn",ref m_strCN);
			GetNodeValue("//adsi_object/whenchanged",ref m_strLastChangeDate);
			GetNodeValue("//adsi_object/whencreated",ref m_strCreationDate);
		}
		
		private string m_strName="";
		private string m_strDistinguishedName="";
		private string m_strDescription="";
		private string m_strCreationDate="";
		private string m_strLastChangeDate="";
		private string m_strCN="";
	}
}

using System;
using System.DirectoryServices;

namespace ASPNet_App
{
	public class GetEmail
	{
		public GetEmail()
		{
		}
		public string GetFName(string strUser,string domainname)
        
		{
			string strFName;
			ADSIUtil util = new ADSIUtil();
			string root = "LDAP://"+domainname;

			try
			{
			util.Initialize(root);
			strFName = util.GetUserFName(strUser);
			}
			catch(Exception)
			{
				return null;
			}
			return strFName;
		}
		public string GetLName(string strUser,string domainname)
        
		{
			string strLName;
			ADSIUtil util = new ADSIUtil();
			string root = "LDAP://"+domainname;

			try
			{
				util.Initialize(root);
				strLName = util.GetUserLName(strUser);
			}
			catch(Exception)
			{
				return null;
			}
			return strLName;
		}
		public string GetMail(string strUser,string domainname)
        
		{
			string strMail ;
			ADSIUtil util = new ADSIUtil();
			string root = "LDAP://"+domainname;

			try
			{
				util.Initialize(root);
				strMail = util.GetUserEmail(strUser);
			}
			catch(Exception)
			{
				return null;
			}
			return strMail;
		}
		/// <summary>
		/// The full name is the cn attribute, which is what ADSIUtil reads here.
		/// </summary>
		public string GetFullName(string strUser,string domainname)
        
		{
			string strFullName ;
			ADSIUtil util = new ADSIUtil();
			string root = "LDAP://"+domainname;

			try
			{
				util.Initialize(root);
				strFullName = util.GetUserFullName(strUser);
			}
			catch(Exception)
			{
				return null;
			}
			return strFullName;
		}
	}
}

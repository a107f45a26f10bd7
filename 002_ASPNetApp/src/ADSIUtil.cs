/*
 * Looks up accounts and groups in a directory through System.DirectoryServices. Initialize must
 * run first: it stores the root path and opens the DirectoryEntry that every search below is built
 * on. Each lookup creates a DirectorySearcher and filters either on samaccountname with an escaped
 * value or on objectClass. It hands each result's property collection to an ADSIUser or ADSIGroup,
 * which returns one attribute string or builds its XML document and fields. Failures do not throw:
 * they return an empty string, an empty list or null, and append a message to Errors, which grows
 * across calls on the same instance.
 */
using System;
using System.DirectoryServices;
using System.Collections;
using System.Xml;
using System.Text;

namespace ASPNet_App
{
	public class ADSIUtil
	{
		public ADSIUtil()
		{
		}
		/// <summary>
		/// Text of every handled failure since construction, never cleared; most entries start with
		/// a newline, but the NotSupportedException and empty-root messages are appended without
		/// one.
		/// </summary>
		public string Errors
		{
			get{return m_strErrors;}
		}
		public string RootNode
		{
			get{return m_strRoot;}
			set{m_strRoot=value;}
		}
		/// <summary>
		/// Keeps a RootNode that is already set and adopts strRoot only when the root is empty, yet
		/// always replaces the DirectoryEntry with one bound to strRoot. Returns false only if
		/// constructing the DirectoryEntry throws.
		/// </summary>
		public bool Initialize(string strRoot)
		{
			if(m_strRoot==null || m_strRoot.Length==0)
				RootNode = strRoot;
		
			try
			{
				m_obDirEntry = new DirectoryEntry(strRoot);
			}
			catch(Exception)
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// Returns the cn value of the first matching entry, through
		/// ADSIUser.InitializeForFullName. It returns an empty string when the root is unset, the
		/// search fails or nothing matches. For a login such as "a*", escaping turns the filter
		/// into "(samaccountname=a\2a)", so it matches that literal name instead of acting as a
		/// wildcard.
		/// </summary>
		public string GetUserFullName(string strLogin)
		{
			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return "";
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(samaccountname="+EscapeFilterValue(strLogin)+")";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return "";
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return "";
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIUser obADSIUser = new ADSIUser();
					// Returning from inside the loop stops at the first result; the finally block
					// below still disposes both the results and the searcher.
					return obADSIUser.InitializeForFullName(propColl);
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				return "";
			}
			finally
			{
				results.Dispose();
				search.Dispose();
			}
			// Reached only when the search returned no entries.
			return "";
		}
		/// <summary>
		/// Same flow as GetUserFullName, returning the mail attribute of the first matching entry;
		/// if that entry holds several mail values, the last one enumerated is returned.
		/// </summary>
		public string GetUserEmail(string strLogin)
		{
			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return "";
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(samaccountname="+EscapeFilterValue(strLogin)+")";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return "";
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return "";
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIUser obADSIUser = new ADSIUser();
					return obADSIUser.InitializeForEmail(propColl);
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				return "";
			}
			finally
			{
				results.Dispose();
				search.Dispose();
			}
			return "";
		}
				/// <summary>
				/// Same flow, returning the sn attribute of the first matching entry, or an empty
				/// string when it has none.
				/// </summary>
				public string GetUserLName(string strLogin)
		{
			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return "";
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(samaccountname="+EscapeFilterValue(strLogin)+")";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return "";
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return "";
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIUser obADSIUser = new ADSIUser();
					return obADSIUser.InitializeForLName(propColl);
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				return "";
			}
			finally
			{
				results.Dispose();
				search.Dispose();
			}
			return "";
		}
		/// <summary>
		/// Same flow, returning the givenname attribute of the first matching entry.
		/// </summary>
		public string GetUserFName(string strLogin)
		{
			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return "";
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(samaccountname="+EscapeFilterValue(strLogin)+")";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return "";
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return "";
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIUser obADSIUser = new ADSIUser();
					return obADSIUser.InitializeForFName(propColl);
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				return "";
			}
			finally
			{
				results.Dispose();
				search.Dispose();
			}
			return "";
		}
		/// <summary>
		/// Builds the full XML property document for the login. Returns null when the root is
		/// unset, any step throws or an entry fails to initialize. Every matching entry is
		/// processed, so with several matches the document of the last one that has properties is
		/// returned.
		/// </summary>
		public XmlDocument GetUserSchema(string strLogin)
		{
			XmlDocument xmlDoc = null;
			

			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return xmlDoc;
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(samaccountname="+EscapeFilterValue(strLogin)+")";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return xmlDoc;
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return null;
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIUser obADSIUser = new ADSIUser();
					if (obADSIUser.Initialize(propColl)==false)
					{
						m_strErrors+="\n";
						m_strErrors+="Failed to initialize the ADSI object";
						return null;
					}

					// NumProperties is -1 until Initialize succeeds and then the count of property
					// names, so an entry with no properties leaves xmlDoc unchanged.
					if(obADSIUser.NumProperties>0)
						xmlDoc = obADSIUser.GetProperties();
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				return null;
			}
			finally
			{
				results.Dispose();
				search.Dispose();
			}
			return xmlDoc;
		}

		// get all the users in the Domain.
		public ArrayList GetUsersList()
		{
			// Callers must handle two outcomes. An empty list comes back when the root is unset or
			// the search is not supported. Null comes back for any other failure, or when one
			// entry fails to initialize, which discards the users already collected.
			ArrayList usersArray = new ArrayList();

			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return usersArray;
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(objectClass=User)";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return usersArray;
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return null;
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIUser obADSIUser = new ADSIUser();
					if (obADSIUser.Initialize(propColl)==false)
					{
						m_strErrors+="\n";
						m_strErrors+="Failed to initialize the ADSI object";
						search.Dispose();
						return null;
					}
					usersArray.Add(obADSIUser);
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				search.Dispose();
				return null;
			}
			finally
			{
				results.Dispose();
			}

			// Reached only on success; each early return above disposes the searcher itself, while
			// the finally block covers the results.
			search.Dispose();
			return usersArray;
		}

		// get all the groups in the domain.
		public ArrayList GetGroupsList()
		{
			// Mirrors GetUsersList for objectClass Group, producing ADSIGroup objects with the
			// same empty-list versus null outcomes.
			ArrayList groupsArray = new ArrayList();

			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return groupsArray;
			}

			SearchResultCollection results;
			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(objectClass=Group)";

			try
			{
				results = search.FindAll();
			}
			catch(NotSupportedException e)
			{
				m_strErrors+=e.Message;
				search.Dispose();
				return groupsArray;
			}
			catch (Exception e1)
			{
				m_strErrors+="\n";
				m_strErrors+=e1.Message;
				search.Dispose();
				return null;
			}

			try
			{
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection propColl = result.Properties;
					ADSIGroup obADSIGroup = new ADSIGroup();
					if (obADSIGroup.Initialize(propColl)==false)
					{
						m_strErrors+="\n";
						m_strErrors+="Failed to initialize the ADSI object";
						search.Dispose();
						return null;
					}
					groupsArray.Add(obADSIGroup);
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
				search.Dispose();
				return null;
			}
			finally
			{
				results.Dispose();
			}

			search.Dispose();
			return groupsArray;
		}




		bool DumpSchema(string strUser)
		{
			if(m_strRoot.Length==0) return false;

			SearchResultCollection results;
			DirectorySearcher search = null;
			try
			{
				search = new DirectorySearcher(m_obDirEntry);
				search.Filter = "(samaccountname="+EscapeFilterValue(strUser)+")";
				results = search.FindAll();
				
				foreach(SearchResult result in results)
				{
					ResultPropertyCollection coll = result.Properties;

					foreach(string strprop in coll.PropertyNames)
					{
						foreach(object vals in coll[strprop])
						{
						}
					}
				}
			}
			catch(Exception)
			{
			}
			return true;
		}		



		/// <summary>
		/// Uses FindOne, so at most one entry is read. Returns null when the root is unset, nothing
		/// matches, initialization fails or the search throws. Every case except no match adds a
		/// message to Errors, and the searcher is disposed on every path past the root check.
		/// </summary>
		public ADSIUser FindUserByName(string strName)
		{
			ADSIUser obADSIUser = null;
			if(m_strRoot==null || m_strRoot.Length==0)
			{
				m_strErrors+="Root Node not initializes";
				return obADSIUser;
			}

			DirectorySearcher search = new DirectorySearcher(m_obDirEntry);
			search.Filter = "(samaccountname="+EscapeFilterValue(strName)+")";
			try
			{
				SearchResult result = search.FindOne();
				if(result!=null)
				{
					obADSIUser = new ADSIUser();
					if (obADSIUser.Initialize(result.Properties)==false)
					{
						m_strErrors+="\n";
						m_strErrors+="Failed to initialize the ADSI object";
						obADSIUser = null;
					}
				}
			}
			catch(Exception e)
			{
				m_strErrors+="\n";
				m_strErrors+=e.Message;
			}
			search.Dispose();
			return obADSIUser;
		}

		// escape the characters that have a meaning inside an LDAP search filter
		private static string EscapeFilterValue(string strValue)
		{
			// Null and empty values come back unchanged, so a null login yields the filter
			// "(samaccountname=)".
			if(strValue==null || strValue.Length==0)
				return strValue;

			StringBuilder strb = new StringBuilder();
			// Each special character becomes a backslash and its two-digit hex code in a single
			// pass, so the backslash added for one character is never escaped again; for example
			// "a(b)" becomes "a\28b\29". All other characters are copied as they are.
			foreach(char ch in strValue)
			{
				switch(ch)
				{
					case '\\': strb.Append("\\5c"); break;
					case '*': strb.Append("\\2a"); break;
					case '(': strb.Append("\\28"); break;
					case ')': strb.Append("\\29"); break;
					case '\0': strb.Append("\\00"); break;
					default: strb.Append(ch); break;
				}
			}
			return strb.ToString();
		}
	

		/// <summary>
		/// Bound by Initialize and shared by every search this instance runs.
		/// </summary>
		protected DirectoryEntry m_obDirEntry;
		protected string m_strErrors="";
		/// <summary>
		/// Root path each lookup checks before searching; empty means Initialize has not set it.
		/// </summary>
		protected string m_strRoot="";

	}
	
}

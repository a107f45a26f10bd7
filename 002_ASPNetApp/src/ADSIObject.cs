using System;
using System.DirectoryServices;
using System.Xml;
using System.Text;

namespace ASPNet_App
{
	/// <summary>
	/// Base for a directory entry whose search result properties are copied into an XML document of
	/// the form &lt;adsi_object&gt;&lt;propname
	/// type="..."&gt;value&lt;/propname&gt;...&lt;/adsi_object&gt;.
	/// </summary>
	public abstract class ADSIObject
	{
		public ADSIObject()
		{;}
		/// <summary>
		/// Returns false on a null collection or on any exception. Properties and the initialized
		/// flag are set only when every step succeeds.
		/// </summary>
		public virtual bool Initialize(ResultPropertyCollection propColl)
		{
			if(propColl==null)
				return false;

			try
			{
				m_obPropertiesDoc = new XmlDocument();

				XmlNode topNode = AppendTopLevelNode();
				if(topNode==null)
					return false;
			
				// loop thru all the properties inside a propertycollection 
				foreach(string strProp in propColl.PropertyNames)
				{
					// there might be multiple properites with the same name (e,g. "member" )
					foreach(object val in propColl[strProp])
					{
						// Each value of a multi-valued property becomes its own sibling element
						// with the same name, so one name can appear many times.
						AppendPropertyNode(topNode,strProp,val);
					}
				}

				// Runs after the document is fully built, because subclasses read their fields
				// from it with XPath.
				ProcessUserData();
				// Counts distinct property names, not values, so a multi-valued "member" counts
				// once.
				m_nNumProperties = propColl.PropertyNames.Count;
				m_bInitialized = true;
			}
			catch(Exception)
			{
				return false;
			}
			
			return true;
		}
		
		/// <summary>
		/// Builds an empty document without filling it, so GetProperties returns null
		/// afterwards. If "givenname" holds several values, the last one wins.
		/// </summary>
		public virtual string InitializeForFName(ResultPropertyCollection propColl)
		{
			string strFName="";
			if(propColl==null)
				return "";

			try
			{
				m_obPropertiesDoc = new XmlDocument();
				m_bInitialized = false;

				XmlNode topNode = AppendTopLevelNode();
				if(topNode==null)
					return "";
			
				// loop thru all the properties inside a propertycollection 
				foreach(string strProp in propColl.PropertyNames)
				{
					// there might be multiple properites with the same name (e,g. "member" )
					foreach(object val in propColl[strProp])
					{
						if(strProp =="givenname")
						{
							strFName = val.ToString();
						}
					}
				}
			}
			catch(Exception)
			{
				return "";
			}
			
			return strFName;
		}
		/// <summary>
		/// Same pattern as InitializeForFName, but it reads "cn". The last value wins and "" comes
		/// back when the property is absent.
		/// </summary>
		public virtual string InitializeForFullName(ResultPropertyCollection propColl)
		{
			string strFullName="";
			if(propColl==null)
				return "";

			try
			{
				m_obPropertiesDoc = new XmlDocument();
				m_bInitialized = false;

				XmlNode topNode = AppendTopLevelNode();
				if(topNode==null)
					return "";
			
				// loop thru all the properties inside a propertycollection 
				foreach(string strProp in propColl.PropertyNames)
				{
					// there might be multiple properites with the same name (e,g. "member" )
					foreach(object val in propColl[strProp])
					{
						if(strProp =="cn")
						{
							strFullName = val.ToString();
						}
					}
				}
			}
			catch(Exception)
			{
				return "";
			}
			
			return strFullName;
		}
		/// <summary>
		/// Same pattern, but it reads "sn".
		/// </summary>
		public virtual string InitializeForLName(ResultPropertyCollection propColl)
		{
			string strLName="";
			if(propColl==null)
				return "";

			try
			{
				m_obPropertiesDoc = new XmlDocument();
				m_bInitialized = false;

				XmlNode topNode = AppendTopLevelNode();
				if(topNode==null)
					return "";
			
				// loop thru all the properties inside a propertycollection 
				foreach(string strProp in propColl.PropertyNames)
				{
					// there might be multiple properites with the same name (e,g. "member" )
					foreach(object val in propColl[strProp])
					{
						if(strProp =="sn")
						{
							strLName = val.ToString();
						}
					}
				}
			}
			catch(Exception)
			{
				return "";
			}
			
			return strLName;
		}
		
		/// <summary>
		/// Same pattern, but it reads "mail". Only an exact lowercase name match counts.
		/// </summary>
		public virtual string InitializeForEmail(ResultPropertyCollection propColl)
		{
			string strMail="";
			if(propColl==null)
				return "";

			try
			{
				m_obPropertiesDoc = new XmlDocument();
				m_bInitialized = false;

				XmlNode topNode = AppendTopLevelNode();
				if(topNode==null)
					return "";
			
				// loop thru all the properties inside a propertycollection 
				foreach(string strProp in propColl.PropertyNames)
				{
					// there might be multiple properites with the same name (e,g. "member" )
					foreach(object val in propColl[strProp])
					{

						if(strProp =="mail")
						{
							strMail =val.ToString();
						}
					}
				}
			}
			catch(Exception)
			{
				return "";
			}
			
			return strMail;
		}

		/// <summary>
		/// Returns null until Initialize has succeeded, and again once an InitializeFor method has
		/// replaced the document.
		/// </summary>
		public XmlDocument GetProperties()
		{
			if(m_bInitialized==false)
				return null;
			
			return m_obPropertiesDoc;
		}

		/// <summary>
		/// Stays -1 until Initialize succeeds.
		/// </summary>
		public int NumProperties
		{
			get{return m_nNumProperties;}
		}
		
		/// <summary>
		/// Reloading replaces any previous content, so each call starts from an empty adsi_object
		/// element. Returns null if the document has not been created.
		/// </summary>
		protected virtual XmlNode AppendTopLevelNode() //create the adsi_bject top level node
		{
			XmlNode topNode = null;
			if(m_obPropertiesDoc==null)
				return null;
			StringBuilder strb = new StringBuilder();
			strb.Append("<?xml version=\"1.0\" encoding=\"utf-8\" ?>");
			strb.Append("<adsi_object> </adsi_object>");
				
			try
			{
				m_obPropertiesDoc.LoadXml(strb.ToString());
				topNode = m_obPropertiesDoc.SelectSingleNode("//adsi_object");
			}
			catch(Exception)
			{
				return null;
			}

			return topNode;
		}

		// add a xmlnode/element with type and value info
		protected bool AppendPropertyNode(XmlNode node,string strNode,object prop)
		{
			try
			{
				// CreateElement throws on names that are not valid XML. The catch below then drops
				// that property silently.
				XmlElement userNode = m_obPropertiesDoc.CreateElement(strNode);
				XmlAttribute attr = m_obPropertiesDoc.CreateAttribute("type");
				// Records the CLR type of the value, for example System.String or System.Byte[].
				attr.InnerText = prop.GetType().ToString();
				userNode.Attributes.Append(attr);
				userNode.InnerText = prop.ToString();
				node.AppendChild(userNode);
			}
			catch(Exception )
			{
			}
			// Always returns true, even when the node was skipped.
			return true;
		}

		//classes that inherit from this class may want to override this
		//method to retrieve specific information from XML Doc
		protected virtual void ProcessUserData()
		{
		}
		
		/// <summary>
		/// Leaves strVal unchanged when the query matches nothing, because reading InnerText on
		/// null throws into the empty catch. With repeated elements only the first match is read.
		/// </summary>
		protected void GetNodeValue(string strQuery,ref string strVal)
		{
			try
			{
			XmlNode node = m_obPropertiesDoc.SelectSingleNode(strQuery);
			strVal = node.InnerText;
			}
			catch(Exception)
			{
			}
		}

		// data members
		protected bool m_bInitialized=false;
		protected int m_nNumProperties=-1;
		protected XmlDocument m_obPropertiesDoc = null;
	}
}

using System.Collections;
using CreateCD_BL.CCDDao;
using CreateCD_BL.CCDManager;
using System.Windows.Forms;

namespace CreateCD_BL.CCDBase
{
    /// <summary>
    /// Holds the connection details for one file transfer server; setters accept any value without
    /// checks.
    /// </summary>
    public class clsFTPServer
    {
        #region Private Members

        private long Aftpserverid = 0;
        private string Aservername = string.Empty;
        private string Ausername = string.Empty;
        /// <summary>
        /// Kept as plain text in memory and returned as is by the property.
        /// </summary>
        private string Aserverpassword = string.Empty;
        private string Aserverdisplayname = string.Empty;
        private string Aserverdefaultdirectory = string.Empty;
        /// <summary>
        /// New servers default to type "L" (local; "R" is remote) and connection mode 1 unless a
        /// caller sets otherwise; the meaning of the mode is decided by the code that reads it.
        /// </summary>
        private string Aservertype = "L";
        private int Aconnectionmode = 1;
        private string Adescription = string.Empty;
        private string AownerSecurityId = string.Empty;

        private static ArrayList objArrayList = new ArrayList();
        #endregion


        #region Public Properties

        /// <summary>
        /// Stored as a long, unlike the int ids used by departments.
        /// </summary>
        public long FTPServerid
        {
            get
            {
                return this.Aftpserverid;
            }
            set
            {
                this.Aftpserverid = value;
            }
        }

        public string Servername
        {
            get
            {
                return this.Aservername;
            }
            set
            {
                this.Aservername = value;
            }
        }

        public string Username
        {
            get
            {
                return this.Ausername;
            }
            set
            {
                this.Ausername = value;
            }
        }

        public string Serverpassword
        {
            get
            {
                return this.Aserverpassword;
            }
            set
            {
                this.Aserverpassword = value;
            }
        }

        public string Serverdisplayname
        {
            get
            {
                return this.Aserverdisplayname;
            }
            set
            {
                this.Aserverdisplayname = value;
            }
        }

        public string Serverdefaultdirectory
        {
            get
            {
                return this.Aserverdefaultdirectory;
            }
            set
            {
                this.Aserverdefaultdirectory = value;
            }
        }

        public string ServerType
        {
            get
            {
                return this.Aservertype;
            }
            set
            {
                this.Aservertype = value;
            }
        }

        public int ConnectionMode
        {
            get
            {
                return this.Aconnectionmode;
            }
            set
            {
                this.Aconnectionmode = value;
            }
        }

        public string Description
        {
            get
            {
                return this.Adescription;
            }
            set
            {
                this.Adescription = value;
            }
        }

        /// <summary>
        /// The security id of the user who owns the entry.
        /// </summary>
        public string OwnerSecurityID
        {
            get
            {
                return this.AownerSecurityId;
            }
            set
            {
                this.AownerSecurityId = value;
            }
        }


        #endregion

        #region Public Methods

        /// <summary>
        /// Adds the entry to the database and takes the id it gets there. Returns the outcome's
        /// message; after a database error clsGeneral.LWSQLError is set and the message is the
        /// error's.
        /// </summary>
        public string SaveFTPserver()
        {
            return new clsFTPServerDao().Insert(this);
        }

        /// <summary>
        /// Writes the entry back under its FTPServerid; returns as SaveFTPserver does.
        /// </summary>
        public string UpdateFTPServer()
        {
            return new clsFTPServerDao().Update(this);
        }

        /// <summary>
        /// Fills the entry from the database's entry with the given id; false when there is none.
        /// </summary>
        public bool LoadFTPServer(long id)
        {
            return new clsFTPServerDao().Load(id, this);
        }

        #endregion
    }
}

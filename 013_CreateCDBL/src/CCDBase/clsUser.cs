/*
 * Carries one user's account data as plain mutable state: identity and contact strings, a
 * password, a department id, counters, size values, and integer privilege, flag and access
 * settings. Every property reads or writes its backing field directly with no checks, so nulls,
 * negatives and out-of-range numbers pass through unchanged. Several fields start at non-zero
 * values, so a freshly constructed object already carries those values to any code that saves it
 * without setting them first.
 */
using System.Collections;
using CreateCD_BL.CCDDao;
using CreateCD_BL.CCDManager;
using System.Windows.Forms;

namespace CreateCD_BL.CCDBase
{
    public class clsUser
    {
        #region Private Members

        /// <summary>
        /// Stays 0 until a caller assigns an id; nothing in this class produces one.
        /// </summary>
        private long Auserid = 0;
        /// <summary>
        /// Held as an int rather than a bool, so callers compare it with numbers; it starts at 0.
        /// </summary>
        private int Adomainauthentication = 0;
        private string Ausername = string.Empty;
        private string Afirstname = string.Empty;
        private string Alastname = string.Empty;
        private string AemailId = string.Empty;
        /// <summary>
        /// Starts at 1, not 0, so a user whose department is never set still carries department id
        /// 1.
        /// </summary>
        private int Adepartmentid = 1;
        private string Auserpassword = string.Empty;
        /// <summary>
        /// An int starting at 0; the class gives no meaning to any particular value.
        /// </summary>
        private int Acopyimage = 0;
        /// <summary>
        /// Starts at 6553600, so reading Filsesizeallowed on a new object gives that number rather
        /// than 0.
        /// </summary>
        private long Afilsesizeallowed = 6553600;
        /// <summary>
        /// Starts at 0, unlike Afilsesizeallowed just above.
        /// </summary>
        private long Apenfilsesizeallowed = 0;
        /// <summary>
        /// TotalCD and CurrentIssuedCD both start at 1 while SpoiltCD starts at 0; the class keeps
        /// no relation among the three, so a caller may set CurrentIssuedCD above TotalCD without
        /// any error.
        /// </summary>
        private long AtotalCD = 1;
        private long AcurrentissuedCD = 1;
        private long Aspoiltcd = 0;
        /// <summary>
        /// UserPrivilege and UserFlag are plain ints starting at 0; no value is checked or
        /// interpreted here.
        /// </summary>
        private int Auserprivilege = 0;
        private int Auserflag = 0;

        /// <summary>
        /// An int rather than a bool, starting at 0; AmaximumFTPSize next to it starts at 10000.
        /// </summary>
        private int AaccessOtherFTP = 0;
        private long AmaximumFTPSize = 10000;

        /// <summary>
        /// Static, so one list is shared by every clsUser instance for the life of the process; no
        /// property of this class reads or writes it.
        /// </summary>
        private static ArrayList objArrayList = new ArrayList();

        #endregion

        #region public properties

        public long Userid
        {
            get
            {
                return this.Auserid;
            }
            set
            {
                this.Auserid = value;
            }
        }

        public int DomainAuthentication
        {
            get
            {
                return this.Adomainauthentication;
            }
            set
            {
                this.Adomainauthentication = value;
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

        public string Firstname
        {
            get
            {
                return this.Afirstname;
            }
            set
            {
                this.Afirstname = value;
            }
        }

        public string Lastname
        {
            get
            {
                return this.Alastname;
            }
            set
            {
                this.Alastname = value;
            }
        }

        public string EmailID
        {
            get
            {
                return this.AemailId;
            }
            set
            {
                this.AemailId = value;
            }
        }

        public int Departmentid
        {
            get
            {
                return this.Adepartmentid;
            }
            set
            {
                this.Adepartmentid = value;
            }
        }

        public string Userpassword
        {
            get
            {
                return this.Auserpassword;
            }
            set
            {
                this.Auserpassword = value;
            }
        }


        public int Copyimage
        {
            get
            {
                return this.Acopyimage;
            }
            set
            {
                this.Acopyimage = value;
            }
        }

        public long Filsesizeallowed
        {
            get
            {
                return this.Afilsesizeallowed;
            }
            set
            {
                this.Afilsesizeallowed = value;
            }
        }

        public long PenFilsesizeallowed
        {
            get
            {
                return this.Apenfilsesizeallowed;
            }
            set
            {
                this.Apenfilsesizeallowed = value;
            }
        }

        public long TotalCD
        {
            get
            {
                return this.AtotalCD;
            }
            set
            {
                this.AtotalCD = value;
            }
        }

        public long CurrentIssuedCD
        {
            get
            {
                return this.AcurrentissuedCD;
            }
            set
            {
                this.AcurrentissuedCD = value;
            }
        }

        public long SpoiltCD
        {
            get
            {
                return this.Aspoiltcd;
            }
            set
            {
                this.Aspoiltcd = value;
            }
        }

        public int UserPrivilege
        {
            get
            {
                return this.Auserprivilege;
            }
            set
            {
                this.Auserprivilege = value;
            }
        }

        public int UserFlag
        {
            get
            {
                return this.Auserflag;
            }
            set
            {
                this.Auserflag = value;
            }
        }

        public int AccessOtherFTP
        {
            get
            {
                return this.AaccessOtherFTP;
            }
            set
            {
                this.AaccessOtherFTP = value;
            }
        }

        public long MaximumFTPSize
        {
            get
            {
                return this.AmaximumFTPSize;
            }
            set
            {
                this.AmaximumFTPSize = value;
            }
        }


        #endregion


    }
}

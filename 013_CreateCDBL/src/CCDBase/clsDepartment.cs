/*
 * Holds one department as plain mutable state: an integer id and a name, each read and written
 * through a property with no checks, so nulls and negative ids pass through unchanged.
 */
using System.Collections;
using CreateCD_BL.CCDDao;
using CreateCD_BL.CCDManager;
using System.Windows.Forms;

namespace CreateCD_BL.CCDBase
{
    public class clsDepartment
    {
        #region Private Members

        /// <summary>
        /// A fresh object reads back id 0 and an empty, non-null name until a caller sets them.
        /// </summary>
        private int Adepartmentid = 0;
        private string Adepartmentname = string.Empty;
        /// <summary>
        /// Static, so every instance shares this one list.
        /// </summary>
        private static ArrayList objArrayList = new ArrayList();

        #endregion


        #region Public Properties

        /// <summary>
        /// Property for Departmentid
        /// </summary>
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

        /// <summary>
        /// Property for Departmentname
        /// </summary>
        public string Departmentname
        {
            get
            {
                return this.Adepartmentname;
            }
            set
            {
                this.Adepartmentname = value;
            }
        }
        #endregion
    }
}

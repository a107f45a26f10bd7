/*
 * Holds process-wide state for the business layer: the static LWSQLError flag, which data-access
 * code sets after a database error, and the Search enum.
 */
using System;
using CreateCD_BL.CCDBase;
using CreateCD_BL.CCDDao;
using System.Windows.Forms;

namespace CreateCD_BL
{
    /// <summary>
    /// General Class for Methods/Functions required for this project
    /// </summary>
    public class clsGeneral
    {
        #region Private Member
        /// <summary>
        /// Static, so it is shared by all callers and threads; it starts false and stays true until
        /// something resets it.
        /// </summary>
        private static bool AsqlError = false;
        #endregion

        #region Public Properties

        /// <summary>
        /// LWSQLError
        /// </summary>
        public static bool LWSQLError
        {
            get
            {
                return AsqlError;
            }
            set
            {
                AsqlError = value;
            }
        }
        #endregion

        #region Enum
        /// <summary>
        /// With no explicit values these are 0, 1 and 2, in declaration order.
        /// </summary>
        public enum Search
        {
            StartWith,
            Contains,
            EndWith
        }
        #endregion
    }
}

/*
 * Declares class clsUserManager in CreateCD_BL.CCDManager; it holds no members.
 */
using CreateCD_BL.CCDBase;
using CreateCD_BL.CCDDao;
using System.Windows.Forms;
using ClsUtility;

namespace CreateCD_BL.CCDManager
{
    public class clsUserManager
    {
    }
}

/*
 * Declares class clsUserFTPServerManager in CreateCD_BL.CCDManager; it holds no members.
 */
using CreateCD_BL.CCDBase;
using CreateCD_BL.CCDDao;
using System.Windows.Forms;

namespace CreateCD_BL.CCDManager
{
    public class clsUserFTPServerManager
    {
    }
}

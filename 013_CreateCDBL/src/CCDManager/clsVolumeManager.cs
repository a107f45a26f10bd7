/*
 * Declares clsVolumeManager, which creates its own clsVolumeDAO each time a manager is
 * constructed.
 */
using CreateCD_BL.CCDBase;
using CreateCD_BL.CCDDao;
using System.Windows.Forms;

namespace CreateCD_BL.CCDManager
{
    public class clsVolumeManager
    {
        #region Private Memebers
        clsVolumeDAO objclsVolumeDao = new clsVolumeDAO();
        #endregion
    }
}

/*
 * Declares class clsVolumeDAO in CreateCD_BL.CCDDao; it holds no members.
 */
using CreateCD_BL.CCDBase;
using System.Windows.Forms;

namespace CreateCD_BL.CCDDao
{
    public class clsVolumeDAO
    {
    }
}

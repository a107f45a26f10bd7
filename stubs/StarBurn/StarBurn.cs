// Stands in for the StarBurn SDK (not served): the types that 006 and 011 declare or implement.
// No member of them is called, so they hold none.
namespace StarBurn
{
    public interface IStarBurnCallBack { }

    public interface IStarBurnCollisionCallBack { }

    public enum SBX_NAME_COLLISION_SOLUTION { }

    public class CJolietImage { }

    public class CRegistration { }
}

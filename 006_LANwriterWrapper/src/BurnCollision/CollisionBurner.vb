' Abstract clsBurner subclass that also receives StarBurn name-collision callbacks.
Imports LANwriterWrapper
Imports StarBurn
Imports clsConstantsManager.clsConstantsManager
Imports clsErrorMessages.clsErrorMessage
Imports System.Management

Namespace BurnCollision
MustInherit Class CollisionBurner
    Inherits clsBurner
    Implements IStarBurnCollisionCallBack
    ''' <summary>
    ''' Chosen name-collision solution, held privately by each burner instance.
    ''' </summary>
    Private CollisionSolution As SBX_NAME_COLLISION_SOLUTION

End Class
End Namespace

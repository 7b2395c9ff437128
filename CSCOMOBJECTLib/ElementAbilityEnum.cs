/*
 * Ability values that GetAbility on an element returns.
 */
namespace CSCOMOBJECTLib
{
    
    
    public enum ElementAbilityEnum
    {
        
        Comparable = 1,
        
        Restorable = 2,
    }
}

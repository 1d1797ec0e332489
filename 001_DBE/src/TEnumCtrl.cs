/*
 * Declares enumerations for control kinds, edit-box input types and record states.
 */
namespace DBE
{
    public enum enCTRL : int
    {
        txt, cbo, chk, num
    }
    public enum TypeEbox : byte
    {
        ebText, ebNumeric, ebPrice
    }
    public enum rec_state : byte
    {
        ADD, EDIT, SAVED, REMOVED, NONE, FIND,
        /// <summary>
        /// These aliases share the values of ADD and EDIT.
        /// </summary>
        insert_state = ADD, update_state = EDIT
    }
}

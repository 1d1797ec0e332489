/*
 * Contract for receiving any number of string arguments through one method.
 */
namespace DBE
{
    public interface IPassArg
    {
        void PassArg(params string[] list);
    }
}

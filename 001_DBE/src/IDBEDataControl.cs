/*
 * Contract through which data controls such as ClassCheckBox expose a settable change flag.
 */
namespace DBE
{
    public interface IDBEDataControl
    {
        bool _IsChanged { get;set; }
    }
}

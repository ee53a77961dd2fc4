// Stand-in for ADODB (Microsoft ActiveX Data Objects): only the Recordset type, which the add-in
// declares a field of and never uses.
namespace ADODB
{
    public class Recordset { }
}

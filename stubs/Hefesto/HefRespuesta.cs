// Stand-in for the Hefesto library's answer to a folio (CAF) statistics query at the tax
// authority (SII). 020 only declares, stores and returns it (QuerysDocumentos.vb), reading no
// member, so it has none. Nothing fills it here: the SII service is a host that is not here.
namespace Hefesto.sii.get.cafs
{
    public class HefRespuesta
    {
    }
}

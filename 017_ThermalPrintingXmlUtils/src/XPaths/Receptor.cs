/*
 * Static XPath strings that locate the receptor's RUTRecep and RznSocRecep nodes in a DTE
 * document.
 */
namespace ThermalPrinting.XmlUtils.XPaths {
  public class Receptor {
    public Receptor() { }

    /// <summary>
    /// These paths have no leading slash, so a query from the whole document finds them only when
    /// DTE is the root element.
    /// </summary>
    public static string RutCliente = "DTE/Documento/Encabezado/Receptor/RUTRecep";
    public static string RazonSocialCliente = "DTE/Documento/Encabezado/Receptor/RznSocRecep";
  }
}

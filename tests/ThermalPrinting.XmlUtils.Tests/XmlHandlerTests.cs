/*
 * Writes a small Latin-1 DTE document to a temporary file and checks that XmlHandler reads single
 * values, counts repeated nodes and fills an indexed path template. Absent nodes come back as null
 * or zero.
 */
using System.IO;
using System.Text;
using ThermalPrinting.XmlUtils;
using ThermalPrinting.XmlUtils.XPaths;
using Xunit;

namespace ThermalPrinting.XmlUtils.Tests {
  public class XmlHandlerTests {
    private static string WriteDte() {
      // A random name per call gives each test its own file.
      string path = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".xml");
      string xml = "<?xml version=\"1.0\" encoding=\"ISO-8859-1\"?>"
        + "<DTE><Documento><Encabezado><Receptor><RUTRecep>76123456-7</RUTRecep>"
        + "<RznSocRecep>Panader\u00eda Ñuñoa</RznSocRecep></Receptor></Encabezado>"
        + "<Detalle><NmbItem>Pan</NmbItem></Detalle><Detalle><NmbItem>Leche</NmbItem></Detalle>"
        + "</Documento></DTE>";
      // The bytes are written in ISO-8859-1 to match the XML declaration, so the accented receptor
      // name must come back unchanged.
      File.WriteAllText(path, xml, Encoding.GetEncoding("ISO-8859-1"));
      return path;
    }

    [Fact]
    public void ReadsReceptorValuesAndDetailLinesFromADte() {
      var handler = new XmlHandler(WriteDte());
      Assert.Equal("76123456-7", handler.getValue(Receptor.RutCliente));
      Assert.Equal("Panader\u00eda Ñuñoa", handler.getValue(Receptor.RazonSocialCliente));
      Assert.Equal(2, handler.getValuesCount("DTE/Documento/Detalle"));
      // The {0} placeholder takes the index, and XPath positions start at 1, so 2 picks the second
      // Detalle, Leche.
      Assert.Equal("Leche", handler.getValue("DTE/Documento/Detalle[{0}]/NmbItem", 2));
    }

    [Fact]
    public void MissingNodesGiveNullAndZero() {
      var handler = new XmlHandler(WriteDte());
      Assert.Null(handler.getValue("DTE/Documento/Detalle[{0}]/NmbItem", 3));
      Assert.Equal(0, handler.getValuesCount("DTE/Documento/Referencia"));
    }
  }
}

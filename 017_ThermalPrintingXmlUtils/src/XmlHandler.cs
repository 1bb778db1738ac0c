using System.IO;
using System.Text;
using System.Xml;

namespace ThermalPrinting.XmlUtils {
  public class XmlHandler {
		private string filePath; //document path without "file:\"
		private XmlDocument xmlDocument;

		public XmlHandler(string filePath) {
			this.filePath = filePath;
			this.xmlDocument = new XmlDocument();

			// The file is read as ISO-8859-1 regardless of any encoding declared in the XML, so
			// characters outside Latin-1 may be misread.
			using (StreamReader reader = new StreamReader(filePath, Encoding.GetEncoding("ISO-8859-1"))) {
				xmlDocument.Load(reader);
			}
		}

    /// <summary>
    /// This method is for testing a xPath query using static functions without an Table object
    /// </summary>
    /// <param name="filePath">The document file full path</param>
    /// <param name="xPathToTest">The XPATH string to test</param>
    /// <returns>
    /// Returns the text value node given by xPathToTest from the document located in filePath
    /// </returns>
    public static string testXPath(string filePath, string xPathToTest) {
      XmlDocument xDoc = new XmlDocument();
      // Unlike the constructor, this load honours the file's own encoding declaration, so results
      // can differ for the same file.
      xDoc.Load(filePath);
      XmlNode testValue = xDoc.SelectSingleNode(xPathToTest);

      if (testValue != null) {
        return testValue.InnerText;
      }
      return null;
    }

    /// <summary>
    /// This method returns the text value of a node with a dynamic integer value in the xpath
    /// </summary>
    /// <param name="xpath">The XPATH string query</param>
    /// <param name="index">The value inside the query</param>
    /// <returns>
    /// Returns the text value of the node
    /// </returns>
    public string getValue(string xpath, int index) {
      // The xpath is a format pattern where {0} takes the index, e.g. "Detalle[{0}]/NmbItem" with
      // 2 becomes "Detalle[2]/NmbItem"; literal braces must be doubled.
      string formatedXPath = string.Format(xpath, index);
      // A missing node yields null rather than an exception.
      XmlNode node = xmlDocument.SelectSingleNode(formatedXPath);
      if (node != null) {
        return node.InnerText;
      }
      return null;
    }

    /// <summary>
    /// This method returns the text value of a node
    /// </summary>
    /// <param name="xpath">The XPATH string query</param>
    /// <returns>
    /// Returns the text value of the node
    /// </returns>
    public string getValue(string xpath) {
      XmlNode node = xmlDocument.SelectSingleNode(xpath);
      if (node != null) {
        return node.InnerText;
      }
      return null;
    }

    /// <summary>
    /// Returns the number of matching nodes, 0 when none match; -1 only if SelectNodes returns
    /// null.
    /// </summary>
    public int getValuesCount(string xpath) {
      var nodes = xmlDocument.SelectNodes(xpath);
      if (nodes != null) {
        return nodes.Count;
      }
      return -1;
    }
  }
}

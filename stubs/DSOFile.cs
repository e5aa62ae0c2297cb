// Stand-in for the COM interop "DSO OLE Document Properties Reader" (DSOFile, dsofile.dll), which
// no registry serves. Only the members that frmViewSummaryTag calls are here. It reads the custom
// properties of an Office Open XML file (docx, xlsx, pptx ...): its part docProps/custom.xml.
using System;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Xml.Linq;

namespace DSOFile
{
    public enum dsoFileOpenOptions
    {
        dsoOptionDefault = 0,
        dsoOptionOpenReadOnlyIfNoWriteAccess = 4
    }

    public class CustomProperty
    {
        public string Name { get; set; }
        public object Value { get; set; }
    }

    public class OleDocumentProperties
    {
        private readonly List<CustomProperty> properties = new List<CustomProperty>();

        /// <summary>The custom properties read by Open; each value is the text of its typed element.</summary>
        public IEnumerable<CustomProperty> CustomProperties
        {
            get { return properties; }
        }

        /// <summary>Reads the file's custom properties; it throws when the file is no Office Open XML
        /// package. The file is only read, so the open mode and options change nothing.</summary>
        public void Open(string fileName, bool openReadOnly = false, dsoFileOpenOptions options = dsoFileOpenOptions.dsoOptionDefault)
        {
            properties.Clear();
            using (ZipArchive zip = ZipFile.OpenRead(fileName))
            {
                ZipArchiveEntry custom = zip.GetEntry("docProps/custom.xml");
                if (custom == null) return;
                using (Stream s = custom.Open())
                {
                    foreach (XElement p in XDocument.Load(s).Root.Elements().Where(e => e.Name.LocalName == "property"))
                    {
                        XElement value = p.Elements().FirstOrDefault();
                        properties.Add(new CustomProperty { Name = (string)p.Attribute("name"), Value = value == null ? null : value.Value });
                    }
                }
            }
        }

        public void Close(bool saveBeforeClose = false)
        {
            properties.Clear();
        }
    }
}

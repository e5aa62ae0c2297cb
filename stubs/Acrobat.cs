// Stand-in for the COM interop "Adobe Acrobat Type Library" (Acrobat), which needs a full Acrobat
// and no registry serves. Only the members that frmViewSummaryTag calls are here. The document
// (ProgId AcroExch.PDDoc, as CreateObject makes it) opens a PDF with PDFsharp and reads its Info
// entries; no window is shown.
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;

namespace Acrobat
{
    public interface CAcroApp
    {
        bool Hide();
    }

    public interface CAcroAVDoc
    {
        object GetPDDoc();
        bool IsValid();
    }

    public interface CAcroPDDoc
    {
        bool Open(string path);
        object OpenAVDoc(string title);
        string GetInfo(string key);
        bool Close();
    }

    public class AcroApp : CAcroApp
    {
        public bool Hide()
        {
            return true;
        }
    }

    [System.Runtime.InteropServices.ProgId("AcroExch.PDDoc")]
    public class AcroPDDoc : CAcroPDDoc
    {
        private PdfDocument document;

        /// <summary>Opens the PDF to read; false when it is missing or no PDF.</summary>
        public bool Open(string path)
        {
            try
            {
                document = PdfReader.Open(path, PdfDocumentOpenMode.Import);
                return true;
            }
            catch (System.Exception)
            {
                document = null;
                return false;
            }
        }

        /// <summary>The view of this document, valid while it is open.</summary>
        public object OpenAVDoc(string title)
        {
            return new AcroAVDoc(this);
        }

        /// <summary>The Info entry named key, or an empty text when it has none.</summary>
        public string GetInfo(string key)
        {
            return document == null ? "" : document.Info.Elements.GetString("/" + key);
        }

        public bool Close()
        {
            if (document != null) document.Dispose();
            document = null;
            return true;
        }

        internal bool IsOpen
        {
            get { return document != null; }
        }
    }

    public class AcroAVDoc : CAcroAVDoc
    {
        private readonly AcroPDDoc pdDoc;

        internal AcroAVDoc(AcroPDDoc pdDoc)
        {
            this.pdDoc = pdDoc;
        }

        public object GetPDDoc()
        {
            return pdDoc;
        }

        public bool IsValid()
        {
            return pdDoc.IsOpen;
        }
    }
}

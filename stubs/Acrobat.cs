// Stand-in for the COM interop "Adobe Acrobat Type Library" (Acrobat), which needs a full Acrobat
// and no registry serves. Only the members that frmViewSummaryTag calls are here.
using System;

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
        public bool Open(string path)
        {
            throw new NotImplementedException();
        }

        public object OpenAVDoc(string title)
        {
            throw new NotImplementedException();
        }

        public string GetInfo(string key)
        {
            throw new NotImplementedException();
        }

        public bool Close()
        {
            throw new NotImplementedException();
        }
    }
}

// Stand-in for the COM interop "DSO OLE Document Properties Reader" (DSOFile, dsofile.dll), which
// no registry serves. Only the members that frmViewSummaryTag calls are here.
using System;
using System.Collections.Generic;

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
        public IEnumerable<CustomProperty> CustomProperties
        {
            get { throw new NotImplementedException(); }
        }

        public void Open(string fileName, bool openReadOnly = false, dsoFileOpenOptions options = dsoFileOpenOptions.dsoOptionDefault)
        {
            throw new NotImplementedException();
        }

        public void Close(bool saveBeforeClose = false)
        {
        }
    }
}

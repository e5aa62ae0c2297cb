// Stand-in for VBOCR, the Visual Basic sample of the TOCR OCR engine, a device-like engine that no
// registry serves. It only tells the user that the engine is not here.
namespace VBOCR
{
    public static class Main
    {
        public static void Example1(string path)
        {
            System.Windows.Forms.MessageBox.Show("The TOCR engine is not installed on this machine, so " + path + " was not read.");
        }
    }
}

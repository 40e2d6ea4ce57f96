// Stand-in for the Windows Image Acquisition library (WIA, the Windows scanner interface): a
// device. No scanner can be reached here, so the acquisition dialog acquires nothing and returns
// null, as WIA does when the user cancels the scan. Only the members the suite calls stand here.
namespace WIA
{
    public enum WiaDeviceType
    {
        UnspecifiedDeviceType = 0,
        ScannerDeviceType = 1,
        CameraDeviceType = 2,
        VideoDeviceType = 3
    }

    public enum WiaImageIntent
    {
        UnspecifiedIntent = 0,
        ColorIntent = 1,
        GrayscaleIntent = 2,
        TextIntent = 4
    }

    public enum WiaImageBias
    {
        MinimizeSize = 65536,
        MaximizeQuality = 131072
    }

    /// <summary>
    /// An acquired image: its file extension and the saving of its bytes.
    /// </summary>
    public class ImageFile
    {
        private readonly byte[] dati;

        public ImageFile(byte[] dati, string fileExtension)
        {
            this.dati = dati;
            FileExtension = fileExtension;
        }

        public string FileExtension { get; }

        public void SaveFile(string Filename)
        {
            System.IO.File.WriteAllBytes(Filename, dati);
        }
    }

    /// <summary>
    /// The WIA acquisition dialog. With no scanner device it acquires nothing.
    /// </summary>
    public class CommonDialog
    {
        public ImageFile ShowAcquireImage(WiaDeviceType DeviceType, WiaImageIntent Intent, WiaImageBias Bias, string FormatID, bool AlwaysSelectDevice, bool UseCommonUI, bool CancelError)
        {
            return null;
        }
    }
}

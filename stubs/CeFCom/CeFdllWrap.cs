// Stand-in for the Custom fiscal-printer DLL wrapper (namespace Custom.CeFdll.CeFdllWrap), a device
// driver that cannot be had on this machine. A plain stand-in: no register is attached, so opening
// the Ethernet port fails with PrinterError.ErroreApertura and every later call reports the port as
// not open. Nothing is sent anywhere. Only the members that 138_RegistratoriCassaRT calls are here.
namespace Custom.CeFdll.CeFdllWrap
{
    public sealed class CeFWrapper
    {
        public static CeFWrapper Instance { get; } = new CeFWrapper();

        private CeFWrapper()
        {
        }

        public DataReturn.BaseResponse OpenEthernetPort(string indirizzo, int porta)
        {
            return new DataReturn.BaseResponse((int)Enums.PrinterError.ErroreApertura, 0);
        }

        public DataReturn.BaseResponse SendCommand(string comando)
        {
            return new DataReturn.BaseResponse((int)Enums.PrinterError.PortaNonAperta, 0);
        }

        public DataReturn.ReadPortResponse ReadPort()
        {
            return new DataReturn.ReadPortResponse((int)Enums.PrinterError.PortaNonAperta, 0, string.Empty);
        }

        public DataReturn.BaseResponse ClosePort()
        {
            return new DataReturn.BaseResponse((int)Enums.PrinterError.PortaNonAperta, 0);
        }
    }
}

namespace Custom.CeFdll.CeFdllWrap.DataReturn
{
    public class BaseResponse
    {
        public BaseResponse(int errorestampante, int erroresistema)
        {
            PrinterError = (Enums.PrinterError)errorestampante;
        }

        public Enums.PrinterError PrinterError { get; }
    }

    public class ReadPortResponse : BaseResponse
    {
        public ReadPortResponse(int errorestampante, int erroresistema, string dati) : base(errorestampante, erroresistema)
        {
            Data = dati;
        }

        public string Data { get; }
    }
}

namespace Custom.CeFdll.CeFdllWrap.Enums
{
    public enum PrinterError
    {
        Success = 0,
        ErroreApertura = 65537,
        PortaNonAperta = 65538
    }
}

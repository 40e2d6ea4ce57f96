// Stand-in for the Custom fiscal-printer library CeFCom (namespace Custom.CeFCom), a device driver
// that cannot be had on this machine. A plain stand-in: no register is attached, so opening a port
// fails with ErrorListEnum.DispositivoNonDisponibile and every later call reports the port as not
// open. Nothing is sent anywhere. Only the members that 138_RegistratoriCassaRT and 242_ChiusuraRT
// call are here.
namespace Custom.CeFCom
{
    public class CeFCom
    {
        public Enums.ProtocolTypeEnum CurrentProtocol { get; set; }
        public Enums.LogLevelEnum LogLevel { get; set; }
        public PrinterCodePages.EncodingTypeEnum EncodingType { get; set; }

        public int CEFOpenEth(string indirizzo, int porta)
        {
            return (int)Enums.ErrorListEnum.DispositivoNonDisponibile;
        }

        public int CEFOpenEthUnSafe(string indirizzo, int porta)
        {
            return CEFOpenEth(indirizzo, porta);
        }

        public int CEFWrite(string comando)
        {
            return (int)Enums.ErrorListEnum.PortaNonAperta;
        }

        public int CEFRead(string chiave, out string risposta)
        {
            risposta = string.Empty;
            return (int)Enums.ErrorListEnum.PortaNonAperta;
        }

        public int CEFClose()
        {
            return (int)Enums.ErrorListEnum.PortaNonAperta;
        }
    }
}

namespace Custom.CeFCom.Enums
{
    public enum ProtocolTypeEnum
    {
        Custom,
        Ascol,
        Tcp,
        PROTOCOL_CUSTOM
    }

    public enum LogLevelEnum
    {
        NoLog,
        None,
        LOG_LEVEL_OFF
    }

    public enum ErrorListEnum
    {
        Ok = 0,
        DispositivoNonDisponibile = 1,
        PortaNonAperta = 2
    }
}

namespace Custom.CeFCom
{
    public static class PrinterCodePages
    {
        public enum EncodingTypeEnum
        {
            ASCII,
            Windows,
            multilingual
        }
    }
}

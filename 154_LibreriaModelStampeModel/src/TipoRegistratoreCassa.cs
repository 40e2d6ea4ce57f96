namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// The explicit numbers fix the value of each type; keep them when reordering or adding types,
    /// since stored or exchanged values depend on them.
    /// </summary>
    public enum TipoRegistratoreCassa
    {
        DNRRT = 0,
        CUSRT = 1,
        OLIRT = 2,
        HYDRT = 3,
        EPSRT = 4,
        CWSRT = 5,
        HWSRT = 6,
        NONE = 7,
        EPSON = 8,
        BRT = 9,
        CUSTOM_WS = 10,
        RCHNETTIS100 = 11,
        OLIVETTICD600 = 12,
        UDP = 13,
        CustomP25 = 14,
        EpsonFP81 = 15,
        StarBSC = 16,
        Custom = 17,
        CustomV25 = 18,
        StarBSCFTDI = 19,
        RT_Stampante_FPrinterTM = 20
    }
}

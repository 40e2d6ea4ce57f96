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
        // The names the receipt code uses for the same registers: their stored and exchanged name
        // (ToString, Enum.Parse of RTTipo) stays the short code above, declared first.
        NONE = DNRRT,
        OLIVETTICD600 = OLIRT,
        UDP = HYDRT,
        EPSON = EPSRT,
        CUSTOM_WS = CWSRT,
        BRT = 7,
        RCHNETTIS100 = 8,
        CustomP25 = 9,
        EpsonFP81 = 10,
        StarBSC = 11,
        Custom = 12,
        CustomV25 = 13,
        StarBSCFTDI = 14,
        RT_Stampante_FPrinterTM = 15
    }
}

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// The explicit numbers fix the value of each type; keep them when reordering or adding types,
    /// since stored or exchanged values depend on them.
    /// </summary>
    public enum TipoRegistratoreCassa
    {
        // Each short code is followed by the names the receipt code uses for the same register.
        // Kept in value order with the short code first, so that ToString (the stored RTTipo and
        // the type sent to RegistratoriCassaRT) gives the short code.
        DNRRT = 0,
        NONE = DNRRT,
        CUSRT = 1,
        BRT = CUSRT,
        OLIRT = 2,
        OLIVETTICD600 = OLIRT,
        HYDRT = 3,
        UDP = HYDRT,
        RT_Stampante_FPrinterTM = HYDRT,
        EPSRT = 4,
        EPSON = EPSRT,
        CWSRT = 5,
        CUSTOM_WS = CWSRT,
        HWSRT = 6,
        RCHNETTIS100 = HWSRT,
        CustomP25 = 9,
        EpsonFP81 = 10,
        StarBSC = 11,
        Custom = 12,
        CustomV25 = 13,
        StarBSCFTDI = 14
    }
}

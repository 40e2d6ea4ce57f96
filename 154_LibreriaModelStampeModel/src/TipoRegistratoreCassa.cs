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
        HWSRT = 6
    }
}

namespace Libreria
{
    /// <summary>
    /// Il gestore dei pagamenti online di una struttura, salvato come numero in POTipo.
    /// </summary>
    public enum ProviderPagamenti
    {
        Nexi = 1,
        NexiAPI = 2,
        HotelPay = 3,
        GestPay = 4,
    }
}

using System.Windows;
using Libreria;

namespace LibreriaHotel
{
    /// <summary>Pagamento in contanti attraverso la cassa automatica.</summary>
    public static class GestioneCassaAutomatica
    {
        /// <summary>Fa incassare l'importo alla cassa automatica; false (con il messaggio) se non lo incassa.</summary>
        public static bool EffettuaPagamento(decimal importo)
        {
            if (CassaAutomatica.Dispositivo.Pagamento(importo, out string errore))
                return true;
            MessageBox.Show(errore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return false;
        }
    }
}

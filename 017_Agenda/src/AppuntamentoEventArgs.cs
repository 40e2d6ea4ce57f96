using System;

namespace Agenda
{
    /// <summary>
    /// Dati di un evento relativo a un appuntamento.
    /// </summary>
    public class AppuntamentoEventArgs : EventArgs
    {

        /// <summary>Indica il giorno dell'appuntamento.</summary>
        public DateTime Giorno { get; set; }

        /// <summary>Indica l'ora dell'appuntamento.</summary>
        public TimeSpan Ora { get; set; }

        /// <summary>Indica l'ID dell'appuntamento</summary>
        public int Id { get; set; }
    }
}

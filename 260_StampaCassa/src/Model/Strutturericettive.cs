/*
 * Keeps each value in a private field behind a public property. Each setter stores the value and
 * then calls the inherited OnPropertyChanged with that property's name as a string literal. Every
 * literal must match its property's name exactly, or listeners bound to that property are not
 * notified.
 */
using LibreriaStampe.GestioneStampe;
using System;

namespace StampaCassa.Model
{
    /// <summary>
    /// I campi del database gestiti sono mappati nelle variabili locali
    /// </summary>
    public class Strutturericettive: Libreria.ZENRELORModel
    {
        /// <summary>
        /// Writing these fields directly skips OnPropertyChanged, so code inside the class should
        /// go through the properties when a change must be seen.
        /// </summary>
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// This one is Int16, while the other ids are int.
        /// </summary>
        private Nullable<Int16> idazienda;
        private Nullable<int> idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;

        #region PROPRIETA
        /// <summary>
        /// The notification fires on every set, even when the value is unchanged, because no
        /// equality check comes first.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string TipoEsercizio { get => tipoesercizio; set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); } }
        public string Categoria { get => categoria; set { categoria = value; OnPropertyChanged("Categoria"); } }
        public Nullable<Int16> IdAzienda { get => idazienda; set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public Nullable<int> IdAttivita { get => idattivita; set { idattivita = value; OnPropertyChanged("IdAttivita"); } }
        public string ComuneSede { get => comunesede; set { comunesede = value; OnPropertyChanged("ComuneSede"); } }
        /// <summary>
        /// CodiceAzienda and CodiceAttivita are non-nullable, so they read 0 until set, while
        /// IdAzienda and IdAttivita can be null.
        /// </summary>
        public int CodiceAzienda { get => codiceazienda; set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }
        public int CodiceAttivita { get => codiceattivita; set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); } }
        public string ProvinciaSede { get => provinciasede; set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); } }
        public string CodiceInvioIstat { get => codiceinvioistat; set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); } }
        #endregion
    }
}

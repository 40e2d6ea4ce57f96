/*
 * Holds a summary header with its detail rows in a child collection. The header is keyed by
 * company activity, employment relationship, qualification, optional cost centre, year and month.
 * Every setter calls OnPropertyChanged with nameof. The final region holds print values
 * (ProgressivoAssunzione, Dipendente, DataAssunzione) that sit beside the key fields.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Accounting summary header for one employment relationship in a given year and month. Bridator
    /// lines are held in ProspettiContabiliDettaglio.
    /// </summary>
    public class Prospetticontabili:ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }


        private Int32 idaziendeattivita;

        public Int32 IdAziendeAttivita
        {
            get { return this.idaziendeattivita; }
            set { this.idaziendeattivita = value; OnPropertyChanged(nameof(IdAziendeAttivita)); }
        }


        private Int32 idrapportolavoro;

        public Int32 IdRapportoLavoro
        {
            get { return this.idrapportolavoro; }
            set { this.idrapportolavoro = value; OnPropertyChanged(nameof(IdRapportoLavoro)); }
        }


        private Int32 idqualifica;

        public Int32 IdQualifica
        {
            get { return this.idqualifica; }
            set { this.idqualifica = value; OnPropertyChanged(nameof(IdQualifica)); }
        }


        /// <summary>
        /// The only nullable key. A summary without a cost centre keeps null here rather than 0.
        /// </summary>
        private Int32? idcentrocosto;

        public Int32? IdCentroCosto
        {
            get { return this.idcentrocosto; }
            set { this.idcentrocosto = value; OnPropertyChanged(nameof(IdCentroCosto)); }
        }


        /// <summary>
        /// Anno is Int32 here but Int16 in Autorizzazionecigdettaglio, so copying this value into
        /// that field needs an explicit cast.
        /// </summary>
        private Int32 anno;

        public Int32 Anno
        {
            get { return this.anno; }
            set { this.anno = value; OnPropertyChanged(nameof(Anno)); }
        }


        /// <summary>
        /// A byte month with no range check, so 0 or 13 is stored as given.
        /// </summary>
        private byte mese;

        public byte Mese
        {
            get { return this.mese; }
            set { this.mese = value; OnPropertyChanged(nameof(Mese)); }
        }


        private string tipoelaborazione;

        /// <summary>
        /// LunghezzaMax(1) is only an attribute: the setter itself neither trims nor rejects a
        /// longer string.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoElaborazione
        {
            get { return this.tipoelaborazione; }
            set { this.tipoelaborazione = value; OnPropertyChanged(nameof(TipoElaborazione)); }
        }

        /// <summary>
        /// Starts null. Each detail row also carries IdProspettiContabili, so when rows are moved,
        /// keep that id in step with the collection that holds them.
        /// </summary>
        private ObservableCollection<Prospetticontabilidettaglio> prospetticontabilidettaglio;

        public ObservableCollection<Prospetticontabilidettaglio> ProspettiContabiliDettaglio
        {
            get { return this.prospetticontabilidettaglio; }
            set { this.prospetticontabilidettaglio = value; OnPropertyChanged(nameof(ProspettiContabiliDettaglio)); }
        }
        #region Variabili di riferimento per le stampe
        private int progressivoassunzione;

        public int ProgressivoAssunzione
        {
            get { return this.progressivoassunzione; }
            set { this.progressivoassunzione = value; OnPropertyChanged(nameof(ProgressivoAssunzione)); }
        }

        private string dipendente;

        public string Dipendente
        {
            get { return this.dipendente; }
            set { this.dipendente = value; OnPropertyChanged(nameof(Dipendente)); }
        }

        /// <summary>
        /// Non-nullable, so an unset hire date reads as DateTime.MinValue.
        /// </summary>
        private DateTime dataassunzione;

        public DateTime DataAssunzione
        {
            get { return this.dataassunzione; }
            set { this.dataassunzione = value; OnPropertyChanged(nameof(DataAssunzione)); }
        }
        #endregion


    }
}

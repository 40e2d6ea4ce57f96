/*
 * Holds one person's record for the statistics data: arrival and departure dates, room, name,
 * personal and birth details, citizenship, group and tax exemption. Each value sits in a private
 * field behind a property. The setter stores the value, then calls OnPropertyChanged, inherited
 * from ZENRELORModel, with the property's own name. Setters neither validate nor compare with the
 * old value, so every assignment makes the call even when nothing changed. DatiIstat collects
 * these records in its Lista.
 */
using System;
using Libreria;

namespace IstatHotel.Model
{
    public class DatiIndividualiIstat : ZENRELORModel
    {
        private int idprenotazionicomponenti;
        /// <summary>
        /// This field is not nullable, so an arrival that is never assigned reads as
        /// DateTime.MinValue; the departure below is nullable and can stay null.
        /// </summary>
        private DateTime dataarrivo;
        private DateTime? datapartenza;
        private string camera;
        private string nome;
        private int numeroschedina;
        private string comuneostato;
        private string codicecomune;
        private string sesso;
        private DateTime? datanascita;
        private string luogonascita;
        private string provincianascita;
        private string cittadinanza;
        /// <summary>
        /// Unlike datapartenza, this date is not nullable: an unset value is DateTime.MinValue, not
        /// null.
        /// </summary>
        private DateTime datapartenzaricestat;
        private int idgruppo;
        private string esenzionetassa;
        /// <summary>
        /// Nothing in this class ties this date to esenzionetassa; either one can be set or left
        /// null on its own.
        /// </summary>
        private DateTime? dataesenzionetassa;

        public int IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            // Notification names are literal strings. Renaming a property without updating bridator
            // string breaks the binding.
            set { idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); }
        }
        public DateTime DataArrivo 
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
        }
        public DateTime? DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
        }
        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }
        public string Nome
        {
            get { return nome; }
            set { nome = value; OnPropertyChanged("Nome"); }
        }
        public int NumeroSchedina
        {
            get { return numeroschedina; }
            set { numeroschedina = value; OnPropertyChanged("NumeroSchedina"); }
        }
        public string ComuneoStato
        {
            get { return comuneostato; }
            set { comuneostato = value; OnPropertyChanged("ComuneoStato"); }
        }
        public string CodiceComune
        {
            get { return codicecomune; }
            set { codicecomune = value; OnPropertyChanged("CodiceComune"); }
        }
        public string Sesso
        {
            get { return sesso; }
            set { sesso = value; OnPropertyChanged("Sesso"); }
        }
        public DateTime? DataNascita
        {
            get { return datanascita; }
            set { datanascita = value; OnPropertyChanged("DataNascita"); }
        }
        public string LuogoNascita
        {
            get { return luogonascita; }
            set { luogonascita = value; OnPropertyChanged("LuogoNascita"); }
        }
        public string ProvinciaNascita
        {
            get { return provincianascita; }
            set { provincianascita = value; OnPropertyChanged("ProvinciaNascita"); }
        }
        public string Cittadinanza
        {
            get { return cittadinanza; }
            set { cittadinanza = value; OnPropertyChanged("Cittadinanza"); }
        }
        public DateTime DataPartenzaRicestat 
        {
            get { return datapartenzaricestat; }
            set { datapartenzaricestat = value; OnPropertyChanged("DataPartenzaRicestat"); }
        }
        public int IdGruppo
        {
            get { return idgruppo; }
            set { idgruppo = value; OnPropertyChanged("IdGruppo"); }
        }
        public string EsenzioneTassa
        {
            get { return esenzionetassa; }
            set { esenzionetassa = value; OnPropertyChanged("EsenzioneTassa"); }
        }
        public DateTime? DataEsenzioneTassa
        {
            get { return dataesenzionetassa; }
            set { dataesenzionetassa = value; OnPropertyChanged("DataEsenzioneTassa"); }
        }
        /// <summary>
        /// This is an auto-property whose setter calls no OnPropertyChanged, so unlike every other
        /// property here, assigning it produces no change call by name.
        /// </summary>
        public DateTime DataPrenotazione { get; set; }
    }
}

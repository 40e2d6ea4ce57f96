/*
 * Holds one contract row: Id, Codice and Descrizione, the sector by IdSettore with its own
 * DescrizioneSettore, default hour and day values, NumeroMensilita, the swEdilizia flag and yearly
 * absence hours.
 */
using Libreria;

namespace CostoLavoro.Model
{
    /// <summary>
    /// Contract definition with bridator default hours, days, number of monthly payments and absence
    /// hours. Every setter raises a notification for bridator own name only. Unlike DatiInComune, these
    /// absence hours announce no derived totals.
    /// </summary>
    public class Contratti : ZENRELORModel
    {
        /// <summary>
        /// Private backing fields, one per property; the nullable ones can stay null when no value
        /// is given.
        /// </summary>
        private int id;
        private int codice;
        private string descrizione;
        /// <summary>
        /// IdSettore and DescrizioneSettore are set independently, so nothing keeps the description
        /// in step with the id.
        /// </summary>
        private int idsettore;
        private string descrizionesettore;
        /// <summary>
        /// OreContratto, GiorniContratto, OreSettimanali and NumeroMensilita have the same names
        /// and types as properties of DatiInComune.
        /// </summary>
        private decimal? orecontratto;
        private decimal? giornicontratto;
        private decimal? oresettimanali;
        private byte? numeromensilita;
        private bool swedilizia;
        /// <summary>
        /// OreFerie, OreExFestivita and OrePermessi match DatiInComune's short? absence hours by
        /// name and type.
        /// </summary>
        private short? oreferie;
        private short? oreexfestivita;
        private short? orepermessi;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Codice is an int here, while Aziendeattivita uses a byte for its Codice.
        /// </summary>
        public int Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public int IdSettore
        {
            get { return idsettore; }
            set
            {
                idsettore = value;
                OnPropertyChanged("IdSettore");
            }
        }
        public string DescrizioneSettore
        {
            get { return descrizionesettore; }
            set
            {
                descrizionesettore = value;
                OnPropertyChanged("DescrizioneSettore");
            }
        }
        public decimal? OreContratto
        {
            get { return orecontratto; }
            set
            {
                orecontratto = value;
                OnPropertyChanged("OreContratto");
            }
        }
        public decimal? GiorniContratto
        {
            get { return giornicontratto; }
            set
            {
                giornicontratto = value;
                OnPropertyChanged("GiorniContratto");
            }
        }
        public decimal? OreSettimanali
        {
            get { return oresettimanali; }
            set
            {
                oresettimanali = value;
                OnPropertyChanged("OreSettimanali");
            }
        }
        /// <summary>
        /// As a byte?, the count is limited to 0 through 255, or null.
        /// </summary>
        public byte? NumeroMensilita
        {
            get { return numeromensilita; }
            set
            {
                numeromensilita = value;
                OnPropertyChanged("NumeroMensilita");
            }
        }
        /// <summary>
        /// The lower-case sw prefix is part of the name, and the string passed to OnPropertyChanged
        /// must match it exactly, case included.
        /// </summary>
        public bool swEdilizia
        {
            get { return swedilizia; }
            set
            {
                swedilizia = value;
                OnPropertyChanged("swEdilizia");
            }
        }
        /// <summary>
        /// Whole hours as short?, up to 32767; unlike the decimal hour fields above, they cannot
        /// hold fractions.
        /// </summary>
        public short? OreFerie
        {
            get { return oreferie; }
            set
            {
                oreferie = value;
                OnPropertyChanged("OreFerie");
            }
        }
        public short? OreExFestivita
        {
            get { return oreexfestivita; }
            set
            {
                oreexfestivita = value;
                OnPropertyChanged("OreExFestivita");
            }
        }
        public short? OrePermessi
        {
            get { return orepermessi; }
            set
            {
                orepermessi = value;
                OnPropertyChanged("OrePermessi");
            }
        }
    }
}

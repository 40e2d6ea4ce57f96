/*
 * Models a scheduled activity in a booking: its date and time, a description, and optional links
 * to a booking resource and a booking component. Each property stores its value and raises a
 * change notification by name. Setting Ora also rebuilds the display string OraVisualizzata, so
 * the shown time follows the stored time without a separate call. OraVisualizzata keeps a public
 * setter and can still be overwritten afterwards.
 */
using Libreria;
using System;
using System.Data.Common;

namespace Prenotazioni.Model
{
    ///	<summary>
    /// Classe Prenotazioniattivita.
    ///	</summary>
    public partial class Prenotazioniattivita : ZENRELORModel
    {
        #region Variabili

        private int id;
        private int idprenotazione;
        /// <summary>
        /// Nullable links: an activity can belong to the booking without naming a resource or a
        /// component.
        /// </summary>
        private int? idprenotazionirisorse;
        private int? idprenotazionicomponenti;
        private DateTime data;
        private TimeSpan ora;
        private string descrizione;
        private string camera;
        private string componente;
        private string oravisualizzata;
        #endregion
        #region GetterSetter
        /// <summary>
        /// Proprietà Id
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Proprietà IdPrenotazione
        /// </summary>
        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set { idprenotazione = value; OnPropertyChanged("IdPrenotazione"); }
        }

        /// <summary>
        /// Proprietà IdPrenotazioniRisorse
        /// </summary>
        public int? IdPrenotazioniRisorse
        {
            get { return idprenotazionirisorse; }
            set { idprenotazionirisorse = value; OnPropertyChanged("IdPrenotazioniRisorse"); }
        }

        /// <summary>
        /// Proprietà IdPrenotazioniComponenti
        /// </summary>
        public int? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set { idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); }
        }

        /// <summary>
        /// Proprietà Data
        /// </summary>
        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }

        /// <summary>
        /// Proprietà Ora
        /// </summary>
        public TimeSpan Ora
        {
            get { return ora; }
            // OraVisualizzata is refreshed before "Ora" is raised, so listeners reacting to Ora
            // already read the new display text; each assignment fires two notifications,
            // OraVisualizzata first.
            set { ora = value; OraVisualizzata = ImpostaOraVisualizzata(ora); OnPropertyChanged("Ora"); }
        }

        /// <summary>
        /// Proprietà Descrizione
        /// </summary>
        [LunghezzaMax(999)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Keeps the first five characters of TimeSpan.ToString(), which are hh:mm for a
        /// non-negative span under one day; for example 9 h 5 min gives "09:05:00" and then
        /// "09:05". The string is never shorter than eight characters ("00:00:00"), so Substring(0,
        /// 5) does not throw.
        /// </summary>
        private string ImpostaOraVisualizzata(TimeSpan ora)
        {
            string orastr = ora.ToString();
            return orastr.Substring(0, 5);
        }

        /// <summary>
        /// Proprietà Camera
        /// </summary>
        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }

        /// <summary>
        /// Proprietà Componente
        /// </summary>
        public string Componente
        {
            get { return componente; }
            set { componente = value; OnPropertyChanged("Componente"); }
        }
        /// <summary>
        /// Proprietà OraVisualizzata
        /// </summary>
        public string OraVisualizzata
        {
            get { return oravisualizzata; }
            // Raising this name lets views bound to the display string refresh when Ora changes.
            set { oravisualizzata = value; OnPropertyChanged("OraVisualizzata"); }
        }

        #region ELEMENTI NO DATABASE
        /// <summary>
        /// Proprietà CodiceHashPrenotazioniRisorse
        /// </summary>
        public int? CodiceHashPrenotazioniRisorse { get; set; }
        #endregion
        #endregion
    }
}

/*
 * Groups a booking's header, totals, arrival details and notes with its room lines and charge
 * lines.
 */
using System;
using System.Collections.ObjectModel;

namespace Arrivi.Model
{
    #region

    public class DettagliPrenotazione
    {

        public int IdPrenotazione { get; set; }
        public int Progressivo { get; set; }
        public string DescrizionePrenotazione { get; set; }
        public string Agenzia { get; set; }

        public int IdDettaglio { get; set; }
        public string DescrizioneDettaglio { get; set; }
        public int TotaleCamere { get; set; }
        public int TotaleOspiti { get; set; }
        public DateTime DataPartenza { get; set; }

        public string OraArrivo { get; set; }
        public string Volo { get; set; }

        /// <summary>
        /// The flight arrival time is a TimeSpan, while OraArrivo is kept as free text.
        /// </summary>
        public TimeSpan OraVoloArrivo { get; set; }

        public string Note { get; set; }
        public ObservableCollection<DettagliCamere> ListaCamere { get; set; }
        public ObservableCollection<DettagliAddebiti> ListaAddebiti { get; set; }


        /// <summary>
        /// Both lists are created here, so a new instance never starts with null collections.
        /// Callers can add rows straight away without any null check.
        /// </summary>
        public DettagliPrenotazione()
        {
            this.ListaCamere = new ObservableCollection<DettagliCamere>();
            this.ListaAddebiti = new ObservableCollection<DettagliAddebiti>();
        }
    }
    #endregion

}

/*
 * Holds the selection state of one card-printing request: company, activity, period, cost centre,
 * a status line and an employee-order flag. The view model fills it from its own selections and
 * passes it to the provider when loading employees and tampone card rows.
 */
using Libreria;
using Libreria.GestioneTabelle;

namespace GPStampaCartellino.Model
{
    public class GPStampaCartellino : ZENRELORModel
    {
        #region Variabili
        /// <summary>
        /// Starts true, so swOrdineDipendenti reads true until something assigns it.
        /// </summary>
        bool swordinedipendenti = true;
        Aziende azienda;
        AziendeAttivita aziendeattivita;
        Tabelle centrocosto;
        private string rigastato;
        #endregion

        #region Proprieta
        public Aziende Azienda
        {
            get => azienda;
            set
            {
                azienda = value;
                OnPropertyChanged(nameof(Azienda));
            }
        }

        public AziendeAttivita AziendeAttivita
        {
            get => aziendeattivita;
            set
            {
                aziendeattivita = value;
                OnPropertyChanged(nameof(AziendeAttivita));
            }
        }
        /// <summary>
        /// Year and month are plain auto-properties and raise no change notification, unlike the
        /// properties around them; the view model copies them in before each load.
        /// </summary>
        public int AnnoCorrente { get; set; }
        public int MeseCorrente { get; set; }

        public Tabelle CentroCosto
        {
            get => centrocosto;
            set
            {
                centrocosto = value;
                OnPropertyChanged(nameof(CentroCosto));
            }
        }

        public string RigaStato
        {
            get => rigastato;
            set
            {
                rigastato = value;
                OnPropertyChanged(nameof(RigaStato));
            }
        }

        public bool swOrdineDipendenti
        {
            get => swordinedipendenti;
            set
            {
                swordinedipendenti = value;
                OnPropertyChanged(nameof(swOrdineDipendenti));
            }
        }

        public Dipendenti Dipendente { get; set; }
        #endregion
    }
}

/*
 * Holds the posting screen's data. On construction it loads the current activity, then that
 * activity's banks, then its slips and slip lines, always using the database name and activity
 * code in Stato. LeggiDistinte reloads slips and lines by replacing both lists with new objects.
 */
using Contabilita;
using ContabilizzazioneDistinte.DataAccess;
using ContabilizzazioneDistinte.Models;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Models;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;

namespace ContabilizzazioneDistinte.VVModel
{
    public partial class ContabilizzazioneDistinteVVM : ObservableObject
    {
        #region Variabili Membro
        private ContabilizzazioneDistinteProvider contabilizzaDistinte;         // DataAccess
        private UtilMW uW = new();
        #endregion
        #region Costruttori e Distruttori
        public ContabilizzazioneDistinteVVM(ContabilizzazioneDistinteProvider contabilizzaDistinte)
        {
            this.contabilizzaDistinte = contabilizzaDistinte;
            // Runs database reads inside the constructor, so a view model cannot exist without
            // having queried banks and slips.
            LeggiDatiIniziali();
        }
        #endregion
        #region Proprieta' Varie
        public List<ContabilizzazioneDistinteM> Distinte { get; private set; }
        public List<ContabilizzazioneDistinteDettM> Scadenze { get; private set; }
        public List<Banca> Banche { get; private set; }

        private int _BancaSelezionataInd = 0;
        public int BancaSelezionataInd {
            get => _BancaSelezionataInd;
            set => UpdateModel(ref _BancaSelezionataInd, value);
        }

        #endregion
        #region Altri Metodi
        private void LeggiDatiIniziali()
        {
            // First throws if no activity in the DatiMW list has the code held in Stato, and that
            // stops construction.
            Attivita = uW.attivitaProvider().ListaAttivita("DatiMW").First(x => x.CodAttivita == Stato.CodAttivita);
            Banche = contabilizzaDistinte.ListaBanche(Stato.DatabaseNome, Stato.CodAttivita).ToList();
            LeggiDistinte();
        }

        public void LeggiDistinte()
        {
            //Letture distinte e scadenze in base a Database e Attivita' di Stato
            Distinte = contabilizzaDistinte.ListaDistinte(Stato.DatabaseNome, Stato.CodAttivita).ToList();
            // Lines are read for the whole activity, not only for the slips just loaded; they link
            // to slips through IDDistinta.
            Scadenze = contabilizzaDistinte.ListaDettagliDistinte(Stato.DatabaseNome, Stato.CodAttivita).ToList();
        }

        public void ContabilizzaDistinta(int v)
        {
        }

        public void CancellaContabilizzaDistinta(int v)
        {
        }
        #endregion
    }
}

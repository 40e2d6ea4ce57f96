/*
 * Adds booking-history and pricing helpers to the bookings view model: a notifying text property,
 * history reads and checks handed to provider, the early-booking discount on the current detail's
 * board charges, and forwards for service values and the account list. AggiornaScontoEarlyImporto
 * uses the booking's rate list, found in ListaListini by IdCtrHotel, and the room type from
 * IndividuaTipologiaListino. After each discount it adds, it calls AggiornaScontoAddebiti when a
 * guest is marked present.
 */
using System;
using System.Linq;
using System.Threading.Tasks;
using System.ComponentModel;
using Prenotazioni.Model;
using System.Windows;
using Libreria;
using System.Windows.Controls;
using System.Linq.Expressions;
using GestioneAnagrafica.VVModel;
using System.Printing;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using GestioneAnagrafica.Model;
using System.Security.Cryptography;
using Controlli;
using System.Xml.Serialization;
using System.Net.NetworkInformation;
using Planning.VVModel;
using LibreriaStampe;
using Newtonsoft.Json;
using System.IO.Packaging;
using System.Windows.Xps.Packaging;
using System.Windows.Xps.Serialization;
using LibreriaModelStampe.Model;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {

         
        public string DescrizioneAggiornamanetoStorico
        {
            get { return descrizioneaggiornamentostorico; }
            set
            {
                descrizioneaggiornamentostorico = value;
                // The string must match the property name or bound controls will not refresh.
                OnPropertyChanged("DescrizioneAggiornamanetoStorico");
            }
        }

        public async Task<Prenotazioni.Model.Prenotazioni> GetStoricoPrenotazione(int idprenotazione)
        {
            Prenotazioni.Model.Prenotazioni prenotazione = await provider.GetStoricoPrenotazione(idprenotazione);
            return prenotazione;
        }

        public void VerificaStoricoPrenotazioni()
        {
            // The view model itself is passed, so the provider can read and set its state.
            provider.VerificaStoricoPrenotazioni(this);
        }

       
        /// <summary>
        /// Adds an early-booking discount for each board charge (service type "A") of the current
        /// detail. A charge with no listed period starting on or before bridator date is skipped. The
        /// discount is taken on the charge value minus the meal value. For example, 100.00 minus
        /// 30.00 at 10 gives 7.00, rounded to 2 decimals.
        /// </summary>
        internal void AggiornaScontoEarlyImporto(Ctrhotelsconti scontoctr)
        {
            // Becomes true if any guest of the current detail has swPresente set.
            bool haprenotazioni = false;
            foreach (Prenotazioni.Model.Prenotazionicomponenti persone in DettaglioCorrente.ListaComponenti)
                if (persone.swPresente == true) haprenotazioni = true;
            // FirstOrDefault here, but the loop reads ListaDate from it, so a matching rate list
            // must exist whenever a room type is found.
            Ctrhotel perideltariffario = ListaListini.FirstOrDefault(x=>x.Id==ItemCorrente.IdCtrHotel);
            Tipologierisorse tiporic = IndividuaTipologiaListino();
            if (tiporic != null)
            {
                foreach (Prenotazioniaddebiti item in DettaglioCorrente.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A"))
                {
                    // Takes the first period in list order that starts on or before the charge's
                    // date, which is not necessarily the latest one.
                    Ctrhoteldate periodoctr=perideltariffario.ListaDate.Where(x => x.DataInizio <= item.DataInizio).FirstOrDefault();
                    if (periodoctr == null) continue;
                    decimal valorepasto = LeggiValorePasto(ListaListini.First(x => x.Id == ItemCorrente.IdCtrHotel), periodoctr, tiporic, item.Servizio);
                    Prenotazionisconti ps = new Prenotazionisconti();
                    ps.Sconto = scontoctr.Sconto;

                    //in questo caso è sempre di tipologia automatica 
                    ps.DataInizio = item.DataInizio;
                    ps.IdScontiSupplementi = scontoctr.IdScontiSupplementi;
                    ps.Valore = item.Valore - valorepasto;
                    ps.Valore = FunzioniNumeriche.Arrotonda( ps.Valore * scontoctr.Valore / 100, 2);
                    ps.TipoAddebito = "C"; //"calcolato" in fase di definizione preventivo
                    DettaglioCorrente.ListaSconti.Add(ps);
                    // Runs once for each discount added, not once after the loop.
                    if (haprenotazioni) AggiornaScontoAddebiti();
                }
            }
        }

        internal decimal PrendivaloreServizio(int idCtrHotelStagioni, int idservizio)
        {
            return provider.PrendivaloreServizio(idCtrHotelStagioni, idservizio);
        }
        internal void VisualizzazioneConti()
        {
            // Replaces the booking's account list with what the provider returns for its Id.
            this.ItemCorrente.ListaConti =provider.VisualizzazioneConti(ItemCorrente.Id);
        }
    }
}

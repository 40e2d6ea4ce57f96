using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Carico la lista dei dipendenti in base alla scelta
        /// e li inserisco in coda per l'elaborazione
        /// </summary>
        internal void SequenzaDipendenti()
        {
            ListaDipendenti = provider.CaricaDipendenti(AttivitaCorrente, CedolinitipiCorrente.Id, MeseCorrente, AnnoCorrente);
            // With no employees for the month and year, nothing is shown and the sequence is not
            // started.
            if (ListaDipendenti.Count == 0) return;

            WPFSequenzaDipendenti w=new WPFSequenzaDipendenti(this);
            w.ShowDialog();

            // A null DialogResult is let through; only an explicit false from the dialog stops the
            // sequence.
            if(w.DialogResult != null)
                if (!(bool)w.DialogResult) return;

            switch (TipoElaborazione)
            {
                case "R":   //Ricalcolo
                case "C":   //Cedolini
                    // Recalculation and slip mode walk the already computed slips rather than the
                    // employees, so with no slips there is nothing to do.
                    if (ListaCedolini.Count == 0) return;
                    CedolinoCorrente = ListaCedolini[0];
                    IndiceTipoElaborazioneR = 1;
                    // DipendenteCorrente is cleared first so that a failed lookup cannot leave the
                    // previous employee selected.
                    DipendenteCorrente = null;
                    DipendenteCorrente = ListaDipendenti.FirstOrDefault(x => x.IdRapportolavoroVarianti == CedolinoCorrente.IdRapportoLavoroVarianti);
                    DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                    if (DipendenteCorrente == null) return;
                    DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                    CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
                    if (!CheckDatiAnnuali()) return;
                    VisualizzaCalcoloCedolino();
                    CtrEntePrevidenzialeDipendente();
                    // The handler is attached before SalvaDati so the end of the calculation moves
                    // on to the next slip.
                    CedolinoCalcolato += CalcoloCedoliniVVM_CedolinoCalcolato;
                    SalvaDati();
                    FineSequenza += CalcoloCedoliniVVM_FineSequenza;
                    break;
                default:    //Tutti
                    DipendenteCorrente = null;
                    switch (TipoSequenza)
                    {
                        case "M":   //Matricola
                            int matricola;
                            // If APartireDa is not a number, matricola stays 0, and
                            // DipendenteCorrente is null unless an employee has number 0.
                            int.TryParse(APartireDa, out matricola);
                            // Ties on the sort key are broken by the other field so that the order
                            // used by DipendenteSuccessivo is fixed.
                            ListaDipendenti = new ObservableCollection<Dipendenti>(ListaDipendenti.OrderBy(o => o.Matricola).ThenBy(o => o.Nome));
                            DipendenteCorrente = ListaDipendenti.FirstOrDefault(amz => amz.Matricola == matricola);
                            DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                            break;
                        case "A":   //Alfabetico
                            ListaDipendenti = new ObservableCollection<Dipendenti>(ListaDipendenti.OrderBy(o => o.Nome).ThenBy(o => o.Matricola));
                            // The name prefix is matched without regard to case.
                            DipendenteCorrente = ListaDipendenti.FirstOrDefault(x => x.Nome.ToUpper().StartsWith(APartireDa.ToUpper()));
                            DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                            break;
                    }
                    if (DipendenteCorrente == null) return;
                    if (!CheckDatiAnnuali()) return;
                    CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
                    VisualizzaCalcoloCedolino();
                    CtrEntePrevidenzialeDipendente();

                    // Only mode "S" runs the save-and-continue chain; other modes just show the
                    // first employee.
                    if (TipoElaborazione == "S")
                    {
                        DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                        CedolinoCalcolato += CalcoloCedoliniVVM_CedolinoCalcolato;
                        SalvaDati();
                        FineSequenza += CalcoloCedoliniVVM_FineSequenza;
                    }
                    break;
            }
        }

        /// <summary>
        /// Carico la lista di tutti i dipendenti
        /// </summary>
        public void TuttiDipendenti()
        {
            ListaDipendenti = provider.CaricaDipendentiTutti(AttivitaCorrente);
        }

        /// <summary>
        /// Svuoto l'evento dopo che si è verificata la sequenza di un cedolino
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void CalcoloCedoliniVVM_FineSequenza(object? sender, EventArgs e)
        {
            // Detaching here stops the handler from being added a second time when the next
            // sequence starts; otherwise each calculated slip would trigger several saves.
            CedolinoCalcolato -= CalcoloCedoliniVVM_CedolinoCalcolato;
        }

        /// <summary>
        /// Avvenuto il calcolo del dipendente, salvo i dati e ricarico la lista dei cedolini per
        /// aggiornare la situazione dei cedolini nella vista
        /// Il salvataggio lo effettuo in un thread differente, per non sovrapporsi alla variabile provider
        /// e generare errori sull'utilizzo del datacontext
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void CalcoloCedoliniVVM_CedolinoCalcolato(object? sender, EventArgs e)
        {
            // Saving runs on a separate STA thread so it does not share the provider's data
            // context with work still running on the calling thread; STA is set so the code it
            // runs can touch WPF objects.
            System.Threading.Thread x = new System.Threading.Thread(() => CalcoloCedoliniVVM_CedolinoCalcolato());
            x.SetApartmentState(System.Threading.ApartmentState.STA);
            x.Start();
        }

        /// <summary>
        /// Procedura che salva i dati nel thread dedicato e poi passa al dipendente seguente
        /// Se finisce la sequenza completa dei dipendenti, ricarica la lista dei cedolini calcolati
        /// </summary>
        private void CalcoloCedoliniVVM_CedolinoCalcolato()
        {
            // SalvaDati is called again only while the list is not finished, so each save moves on
            // to the next employee and the loop stops once DipendenteSuccessivo returns true.
            if (!DipendenteSuccessivo()) SalvaDati();
            ListaCedolini = provider.GetCedolini(AttivitaCorrente.Id, CedolinitipiCorrente.Id); //Riaggiorno la lista dei cedolini calcolati
        }

        //Avvisi
        /// <summary>
        /// Se non risulta un ente previdenziale per il dipendente emetto messaggio di avviso
        /// </summary>
        private void CtrEntePrevidenzialeDipendente()
        {
            if (DipendenteCorrente.EntePrevidenziale == null)
                MessageBox.Show("Attenzione non risulta nessun ente previdenziale per questo dipendente." + Environment.NewLine +
                    "Verificare in Aziende-Attività-Attività enti."
                    , InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Funzione di prelievo e ciclo del dipendente seguente per i dipendenti delle sequenze batch
        /// </summary>
        internal bool DipendenteSuccessivo()
        {
            bool finelista = false;

            //I tipi di elaborazione passano per matricola o ordine alfabetico
            if (TipoSequenza.Length > 1)
            {
                // A TipoSequenza longer than one character marks the end of a sequence; it is cut
                // back to bridator first letter and the list is treated as finished.
                TipoSequenza = TipoSequenza.Substring(0, 1);
                finelista = true;
            }

            int indiceDipendenti = 0;

            switch (TipoElaborazione)
            {
                //Ricalcolo o Calcolo cedolini
                case "R":
                case "C":
                    // IndiceTipoElaborazioneR points at the next slip to process; it starts at 1
                    // because SequenzaDipendenti already handled slip 0, so with 3 slips it takes
                    // 1, then 2, and stops at 3.
                    if (IndiceTipoElaborazioneR == ListaCedolini.Count) finelista = true;
                    if (!finelista)
                    {
                        CedolinoCorrente = ListaCedolini[IndiceTipoElaborazioneR];
                        IndiceTipoElaborazioneR++;
                        DipendenteCorrente = ListaDipendenti.FirstOrDefault(x => x.IdRapportolavoroVarianti == CedolinoCorrente.IdRapportoLavoroVarianti);
                        DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                        // Returning true when the employee for a slip cannot be loaded ends the
                        // sequence at that point.
                        if (DipendenteCorrente == null) return true;
                        DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                        VisualizzaCalcoloCedolino();
                    }
                    break;
                //Tutti
                default:
                    // The current employee is looked up again in the list by
                    // IdRapportolavoroVarianti, because CaricaDipendente may return a different
                    // instance and IndexOf would then not find it; First throws if the employee is
                    // no longer in the list.
                    DipendenteCorrente = ListaDipendenti.First(z => z.IdRapportolavoroVarianti == DipendenteCorrente.IdRapportolavoroVarianti);
                    indiceDipendenti = ListaDipendenti.IndexOf(DipendenteCorrente);
                    // The last employee in the sorted list ends the sequence; for example, with 10
                    // employees, index 9 ends it.
                    if (indiceDipendenti == ListaDipendenti.Count - 1) finelista = true;
                    if (!finelista)
                    {
                        indiceDipendenti++;
                        DipendenteCorrente = ListaDipendenti[indiceDipendenti];
                        DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                        DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                        // Returning false when the yearly check fails leaves finelista unset, so
                        // the caller saves again.
                        if (!CheckDatiAnnuali()) return false;
                        CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
                        VisualizzaCalcoloCedolino();
                    }
                    break;
            }
            if (finelista)
            {
                DipendenteSequenzaCorrente = string.Empty;
                // Listeners are told the sequence is over before the page closes.
                FineSequenzaEvent?.Invoke(this, null);
                EsciPageCalcolo();
            }
            return finelista;
        }

        /// <summary>
        /// Ritorno alla lista dei cedolini
        /// </summary>
        internal void EsciPageCalcolo()
        {
            CaricaCedolini();
            if (TipoSequenza.Length > 1) TipoSequenza = TipoSequenza.Substring(0, 1);
            InfoPage.EsciPage(ListaUC);

            // The cursor is placed on the slip only if it is still in the reloaded list.
            if (ListaCedolini.FirstOrDefault(x => x.Id == CedolinoCorrente.Id) != null)
            {
                UCCalcoloCedolini uCCalcoloCedolini = ListaUC.Peek() as UCCalcoloCedolini;
                uCCalcoloCedolini.PosizionaCedolino();
            }
        }

        /// <summary>
        /// Controllo del dipendente corrente per aggiornamenti cedolatura in modifica
        /// </summary>
        internal void ModificaCedolino()
        {
            DipendenteCorrente = provider.CaricaDipendente(CedolinoCorrente.Id, MeseCorrente, AnnoCorrente, AttivitaCorrente);
            VisualizzaCalcoloCedolino();
        }
    }
}

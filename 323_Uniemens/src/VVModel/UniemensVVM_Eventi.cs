/*
 * Handles the employee-level Uniemens actions of the view model: deleting the employee record,
 * editing coverage types, debit/credit events, weeks and week events, reference-period days and
 * their details, CIG weeks, variations and previous-month data. Most sections share one pattern: a
 * Nuovo method builds a model object linked by Id to the current employee, company or day; a
 * VediPage method shows the matching UserControl through Libreria.InfoPage.VediPage with ListaUC;
 * an Aggiorna or Cancella method hands the object to provider and then calls Esci; and a Can
 * method returns a bool for the matching action. State passes between methods through
 * current-object properties such as UniemensDipendentiCorrente, UniemensDebitoCreditoTipo,
 * UniemensDebitoCreditoGestione and TipoOperazSettimane, so these must be set before the methods
 * that read them run. Every delete here first asks for confirmation, with No as the default
 * answer.
 */
using Controlli;
using LibreriaPaghe;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using Uniemens.Model;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : Libreria.ZENRELORModel
    {
        #region Sezione dipendente
        private void CancellaUniemensdip()
        {
            // The dialog's default button is No, so pressing Enter cancels. Nothing is deleted
            // unless the user picks Yes.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaUniemensdip(UniemensDipendentiCorrente);

            // Esci runs only after the provider call returns, so the page closes once the delete
            // has been issued.
            Esci();
        }
        /// <summary>
        /// Deletion is enabled only for a record that has been saved, meaning bridator Id is nonzero.
        /// </summary>
        private bool CanCancellaUniemensdip() => UniemensDipendentiCorrente == null ? false : UniemensDipendentiCorrente.Id == 0 ? false : true;

        /// <summary>
        /// The TextBox's Tag holds the name of the property to edit on UniemensDipendentiCorrente,
        /// for example a TipoCopertura slot. The value is read and written by reflection, so a Tag
        /// that names no property makes GetProperty return null.
        /// </summary>
        public void CambiaTipoCopertura(TextBox txt )
        {
            PropertyInfo pInfo = UniemensDipendentiCorrente.GetType().GetProperty(txt.Tag.ToString());
            // The current value becomes the InputBox's starting text. Calling ToString requires
            // the property to be non-null.
            string valore = pInfo.GetValue(UniemensDipendentiCorrente).ToString();
            InputBox ip = new InputBox("Inserisci il tipo di copertura", valore, TipoTexbox.Stringa, 1);
            ip.ShowDialog();
            if (ip == null || string.IsNullOrEmpty(pInfo.ToString())) return;
            string nuovoValore = ip.Valore.ToString();
            // Only the codes 0, 1, 2, X and D are accepted. Any other input, for example "3" or a
            // lowercase "x", returns without saving.
            if (nuovoValore != "0" && nuovoValore != "1" && nuovoValore != "2" && nuovoValore != "X" && nuovoValore != "D") return;
            // The record is saved through AggiornaUniemensdip and the panel is hidden only when
            // the value actually changed. Re-entering the same code leaves the panel open.
            if (valore != nuovoValore)
            {
                pInfo.SetValue(UniemensDipendentiCorrente, nuovoValore);
                AggiornaUniemensdip();
                Pannello.Visibility = System.Windows.Visibility.Hidden;
            }
        }
        #endregion

        #region Debito/credito

        /// <summary>
        /// Eventi a debito/credito
        /// UCUniemensDebitoCreditoVisualizza
        /// </summary>
        private int DebitoCreditoUniemensdip(string parameter)
        {
            // Imposta la causale corretta a seconda del tipo ditta
            if (parameter == "551" || parameter == "552")
            {
                // For the generic CIG codes 551 (debit) and 552 (credit), the company's Tipo picks
                // the sector-specific code. For example, 551 with Tipo "D" becomes 555 and 552
                // becomes 559. Under "C" both map to 556, and any Tipo other than S, D, C or F
                // leaves 551 or 552 unchanged.
                switch (UniemensCIGAziendaCorrente.Tipo)
                {
                    case "S":
                        // Aziende settore non edile
                        if (parameter == "551")
                            parameter = "553";//Debito

                        if (parameter == "552")
                            parameter = "554";//Credito
                        break;
                    case "D":
                        // Aziende settore edile
                        if (parameter == "551")
                            parameter = "555";//Debito

                        if (parameter == "552")
                            parameter = "559";//Credito
                        break;
                    case "C":
                        //Settore commercio
                        if (parameter == "551")
                            parameter = "556";//Debito

                        if (parameter == "552")
                            parameter = "556";//Credito
                        break;
                    case "F":
                        // Aziende metalmeccaniche
                        if (parameter == "551")
                            parameter = "557";//Debito

                        if (parameter == "552")
                            parameter = "558";//Credito
                        break;
                    default:
                        break;

                }
            }
            Pannello.Visibility = System.Windows.Visibility.Hidden;
            // The code string becomes the numeric type that drives the rest of the section. Here
            // it filters LCodiciDM by IndiceTag, and it also selects the caption and the owner,
            // employee or company.
            UniemensDebitoCreditoTipo = Convert.ToInt16(parameter);
            LCodiciDMPerTipo = new ObservableCollection<Codicidm>();
            // LCodiciDMPerTipo is rebuilt as a new collection rather than cleared, so a binding on
            // the old instance is replaced as a whole.
            foreach (var item in LCodiciDM.Where(z => z.IndiceTag == UniemensDebitoCreditoTipo))
                LCodiciDMPerTipo.Add(item);
            UniemensDebitoCreditoGestione = uniemensdebitocreditogestiontipo.Dipendente;
            // Types above 499 belong to the company, not the employee. For example, 555 sets
            // Gestione to Azienda, while 499 itself stays Dipendente.
            if (UniemensDebitoCreditoTipo > 499)
                UniemensDebitoCreditoGestione = uniemensdebitocreditogestiontipo.Azienda;
            // The page is shown before CaptionUCDebitoCredito sets the title and visibility. Both
            // are assigned straight afterwards in the same call, so the caption is ready once this
            // method returns.
            Libreria.InfoPage.VediPage<UCUniemensDebitoCreditoVisualizza>(ListaUC, this);
            CaptionUCDebitoCredito();
            // The return value is always 0.
            return 0;
        }

        /// <summary>
        /// Builds the page title from the fixed prefix plus a suffix chosen by
        /// UniemensDebitoCreditoTipo. An unlisted type keeps the bare prefix.
        /// </summary>
        private void CaptionUCDebitoCredito()
        {
            TitoloUCUniemensDebitoCredito = "Gestione uniemens - Dipendente - Debito/credito ";
            VisibilityUCUniemensDebitoCredito = System.Windows.Visibility.Visible;
            // The element bound to VisibilityUCUniemensDebitoCredito is hidden for company-level
            // types, using the same above-499 threshold as DebitoCreditoUniemensdip.
            if (UniemensDebitoCreditoTipo > 499)
                VisibilityUCUniemensDebitoCredito = System.Windows.Visibility.Hidden;
            switch (UniemensDebitoCreditoTipo)
            {
                case 1:
                case 2:
                    TitoloUCUniemensDebitoCredito += " - Malattia";
                    break;
                case 3:
                case 4:
                    TitoloUCUniemensDebitoCredito += " - Maternità";
                    break;
                case 5:
                case 6:
                    TitoloUCUniemensDebitoCredito += " - ANF";
                    break;
                case 7:
                case 8:
                    TitoloUCUniemensDebitoCredito += " - CIG";
                    break;
                case 9:
                case 10:
                    TitoloUCUniemensDebitoCredito += " - CIG Straordinaria";
                    break;
                case 11:
                    TitoloUCUniemensDebitoCredito += " - Lavoratore pensionato fondi";
                    break;
                case 12:
                    TitoloUCUniemensDebitoCredito += " - Altre a credito";
                    break;
                case 15:
                    TitoloUCUniemensDebitoCredito += " - Altre a debito";
                    break;
                case 13:
                case 14:
                    TitoloUCUniemensDebitoCredito += " - TFR misure compensative";
                    break;
                case 499:
                    TitoloUCUniemensDebitoCredito += " - Convenzioni bilaterali";
                    break;
                case 501:
                    TitoloUCUniemensDebitoCredito += " - Info statistiche";
                    break;
                case 502:
                    TitoloUCUniemensDebitoCredito += " - Fonto interprof adesione";
                    break;
                case 503:
                    TitoloUCUniemensDebitoCredito += " - Contrib. assist. contrattuale";
                    break;
                case 504:
                    TitoloUCUniemensDebitoCredito += " - Azienda TFR versamento";
                    break;
                case 505:
                    TitoloUCUniemensDebitoCredito += " - Azienda TFR recupero";
                    break;
                case 506:
                    TitoloUCUniemensDebitoCredito += " - Prestazioni penzionistiche versamento";
                    break;
                case 507:
                    TitoloUCUniemensDebitoCredito += " - Prestazioni penzionistiche recupero";
                    break;
                case 508:
                    TitoloUCUniemensDebitoCredito += " - Rec. prest. fondi sol";
                    break;
                case 509:
                    TitoloUCUniemensDebitoCredito += " - Altre partite credito";
                    break;
                case 510:
                    TitoloUCUniemensDebitoCredito += " - Altre partite debito";
                    break;
                case 551:
                    TitoloUCUniemensDebitoCredito += " - CIG ordinaria debito";
                    break;
                case 552:
                    TitoloUCUniemensDebitoCredito += " - CIG ordinaria altre a credito";
                    break;
                case 553:
                    TitoloUCUniemensDebitoCredito += " - CIG strordinaria debito";
                    break;
                case 554:
                    TitoloUCUniemensDebitoCredito += " - CIG strordinaria altre a credito";
                    break;
                case 555:
                    TitoloUCUniemensDebitoCredito += " - CIG deroga debito";
                    break;
                case 556:
                    TitoloUCUniemensDebitoCredito += " - CIG solidarietà altre a credito";
                    break;
                case 557:
                    TitoloUCUniemensDebitoCredito += " - FIS a credito";
                    break;
                case 558:
                    TitoloUCUniemensDebitoCredito += " - FIS a debito";
                    break;
                case 559:
                    TitoloUCUniemensDebitoCredito += " - CIG deroga credito";
                    break;
                default:
                    break;
            }
        }
        /// <summary>
        /// Nuovo evento debito/credito
        /// </summary>
        private void NuovoUniemensdipDebitoCredito()
        {
            // Exactly one foreign key is filled, chosen by UniemensDebitoCreditoGestione.
            // DebitoCreditoUniemensdip must therefore have run first, so that Gestione and Tipo
            // match the page that was opened.
            UniemensDebitoCreditoCorrente = new Uniemenstag();
            // Uno dei due valori deve essere nullo
            if (UniemensDebitoCreditoGestione == uniemensdebitocreditogestiontipo.Dipendente)
                UniemensDebitoCreditoCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            else
                UniemensDebitoCreditoCorrente.IdUniemensazienda = UniemensAziendaCorrente.Id;
            // The new record takes its Tipo from the page state. This is what
            // AggiornaUniemensdipDebitoCredito later compares against 550.
            UniemensDebitoCreditoCorrente.Tipo = UniemensDebitoCreditoTipo;
            VediPageUniemensdipDebitoCredito();
        }

        /// <summary>
        /// Uses the same test as CanCancellaUniemensdip: debit/credit entry needs a current
        /// employee that has already been saved (Id not 0).
        /// </summary>
        private bool CanDebitoCreditoUniemensdip() => UniemensDipendentiCorrente == null ? false : UniemensDipendentiCorrente.Id == 0 ? false : true;

        public void VediPageUniemensdipDebitoCredito()
        {
            Libreria.InfoPage.VediPage<UCUniemensDebitoCredito>(ListaUC, this);
        }

        /// <summary>
        /// The first argument to GetUniemensTag selects which owner Id follows: 2 goes with the
        /// employee Id and 1 with the company Id. Both calls filter by the current debit/credit
        /// type.
        /// </summary>
        public void CaricaUniemensdipDebitoCredito()
        {
            if (UniemensDebitoCreditoGestione == uniemensdebitocreditogestiontipo.Dipendente)
                LUniemensDebitoCredito = provider.GetUniemensTag(2, UniemensDipendentiCorrente.Id, UniemensDebitoCreditoTipo);
            else
            {
                LUniemensDebitoCredito = provider.GetUniemensTag(1, UniemensAziendaCorrente.Id, UniemensDebitoCreditoTipo);
                // When a CIG company row is selected, company entries are narrowed to those linked
                // to it. This matches the IdUniemensCIGAzienda that
                // AggiornaUniemensdipDebitoCredito writes for types above 550.
                if (UniemensCIGAziendaCorrente != null)
                    LUniemensDebitoCredito = new ObservableCollection<Uniemenstag>(LUniemensDebitoCredito.Where(z => z.IdUniemensCIGAzienda == UniemensCIGAziendaCorrente.Id));
            }
        }

        private void AggiornaUniemensdipDebitoCredito()
        {
            // Verifica presenza codice debito/credito
            if (UniemensDebitoCreditoCorrente.Id == 0)
            {
                // The duplicate check runs only for new entries. It compares Causale against the
                // loaded list, so an existing record can be saved again with bridator own causale.
                if (LUniemensDebitoCredito.FirstOrDefault(z => z.Causale == UniemensDebitoCreditoCorrente.Causale) != null)
                {
                    MessageBox.Show("Attenzione il codice evento risulta già presente", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Types above 550 (551 to 559) are tied to the current CIG company row. For example, a
            // 555 entry gets IdUniemensCIGAzienda set before it is saved, while a 510 entry is
            // saved without it.
            if (UniemensDebitoCreditoCorrente.Tipo > 550)
                UniemensDebitoCreditoCorrente.IdUniemensCIGAzienda = UniemensCIGAziendaCorrente.Id;
            // The same provider call serves both new and existing entries. Only the duplicate
            // check above depends on Id being 0.
            provider.AggiornaUniemensdipDebitoCredito(UniemensDebitoCreditoCorrente);

            Esci();
        }

        /// <summary>
        /// Saving is enabled only once a Causale has been chosen. An empty Causale would also make
        /// the duplicate check meaningless.
        /// </summary>
        private bool CanAggiornaUniemensdipDebitoCredito() => UniemensDebitoCreditoCorrente == null ? false : string.IsNullOrEmpty(UniemensDebitoCreditoCorrente.Causale) ? false : true;

        private void CancellaUniemensdipDebitoCredito()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaUniemensdipDebitoCredito(UniemensDebitoCreditoCorrente);

            Esci();

        }
        /// <summary>
        /// Only an entry that is already stored (Id not 0) can be deleted. A freshly created entry
        /// has nothing to remove.
        /// </summary>
        private bool CanCancellaUniemensdipDebitoCredito() => UniemensDebitoCreditoCorrente == null ? false : UniemensDebitoCreditoCorrente.Id == 0 ? false : true;
        #endregion

        #region Settimane/eventi
        /// <summary>
        /// Settimana per evento da elaborare
        /// </summary>
        private byte SettimanaperEvento { get; set; }

        /// <summary>
        /// The code 1 tells VerificaSettimane to add the selected week. The dialog lists every week
        /// from the employee's start week to end week inclusive; for example, start 14 and end 18
        /// give five choices, "Settimana 14" to "Settimana 18".
        /// </summary>
        private void AggSettimUniemensdip()
        {
            TipoOperazSettimane = 1;
            ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> LRic = new ObservableCollection<Uniemens.DialogRicerca.ModelRicerca>();
            for (int i = UniemensDipendentiCorrenteSettimanaInizio; i <= UniemensDipendentiCorrenteSettimanaFine; i++)
                LRic.Add(new Uniemens.DialogRicerca.ModelRicerca() { Codice = i.ToString(), Descrizione = "Settimana " + i.ToString() });
            CaricaDialogRicerca(LRic, "Seleziona una settimana da aggiungere");
        }

        private void CancSettimUniemensdip()
        {
            // The code 2 means removal. The choices come from the weeks already stored on the
            // employee record, not from the full range.
            TipoOperazSettimane = 2;
            CaricaDialogRicerca(CaricaSettimanedaUniemens(UniemensDipendentiCorrente), "Seleziona una settimana da cancellare");
        }

        private void AggEventiUniemensdip()
        {
            // The events path uses codes 3 and 5. VerificaEventiUniemens is handed the same
            // current employee in both cases, so the code is the only difference between them.
            TipoOperazSettimane = 3;
            VerificaEventiUniemens(UniemensDipendentiCorrente);
        }

        private void CancEventiUniemensdip()
        {
            TipoOperazSettimane = 5;
            VerificaEventiUniemens(UniemensDipendentiCorrente);
        }

        /// <summary>
        /// The parameter must contain a "-" separating the event code from its current value. For
        /// "MB1-300", pSeparatore is 4, evento is "MB1" and differenze is "300". MB1 to MB5 use the
        /// weeks-credited prompt (value x 100); every other code uses the credit-difference prompt.
        /// </summary>
        private int ModificaEventiUniemensdip(string parameter)
        {
            if (string.IsNullOrEmpty(parameter))
                return 0;
            string descrizione = "Imposta la differenza di accredito";
            if (parameter == "MB1" || parameter == "MB2" || parameter == "MB3" || parameter == "MB4" || parameter =="MB5")
                descrizione = "Imposta le settimane accredito (x 100)";
            int pSeparatore = parameter.IndexOf("-") + 1;
            string evento = parameter.Substring(0, pSeparatore - 1);
            string differenze = parameter.Substring(pSeparatore, parameter.Length - pSeparatore);
            InputBox ip = new InputBox(descrizione,  differenze, TipoTexbox.Valuta, 30);
            bool esito = ip.ShowDialog();
            // Cancelling the dialog or getting a null value leaves the stored data untouched.
            if (!esito)
                return 0;
            if (ip.Valore == null)
                return 0;
            Uniemenssettimane evn = new Uniemenssettimane();
            evn.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            // Week 0 marks the per-event credit difference rather than a specific week. This
            // follows the same convention as the CIG section, where rows with Settimana 0 go to
            // LUniemensCIGDiffAccredito.
            evn.Settimana = 0;
            evn.CodiceEvento = evento;
            evn.DifferenzeAccredito = Convert.ToInt16(ip.Valore);
            // The existing week-0 row for the event is always deleted first, and it is written
            // back only when the new value is positive. Entering 0 therefore removes the
            // difference entirely. Convert.ToInt16 throws on values beyond the short range.
            provider.CancellaUniemensdipSettimanaEvento(evn);
            if (evn.DifferenzeAccredito > 0)
                provider.AggiornaUniemensdipSettimana(evn);
            // The per-week event list is reloaded so the page shows the result of the delete and
            // re-insert.
            CaricaEventiperSettimana();
            return 0;
        }

        private void CancellaSettimanaEventi()
        {
            // The code 6 marks the removal of one event from the week in SettimanaperEvento. Only
            // event codes are listed, since the week is already fixed.
            TipoOperazSettimane = 6;
            ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> LRic = new ObservableCollection<Uniemens.DialogRicerca.ModelRicerca>();
            foreach (var item in LUniemenssettimane.Where(z => z.Settimana == SettimanaperEvento))
                LRic.Add(new Uniemens.DialogRicerca.ModelRicerca() { Codice = item.CodiceEvento });
            // With no events in the selected week, the dialog is not opened at all.
            if (LRic.Count == 0)
            {
                MessageBox.Show("Non esistono eventi per questa settimana", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            CaricaDialogRicerca(LRic, "Seleziona un evento da cancellare");
        }


        /// <summary>
        /// The employee record holds up to six week slots in paired properties, Settimana1 to
        /// Settimana6 and TipoCopertura1 to TipoCopertura6, which are accessed by name through
        /// reflection. This method reads the slots into a dictionary keyed by week number, adds or
        /// removes one week, and writes them back in order.
        /// </summary>
        private void VerificaSettimane(byte settimana)
        {
            Dictionary<byte, string> LSettimane = new Dictionary<byte, string>();
            // Carica l'elenco delle settimane
            for (int i = 1; i <= 6; i++)
            {
                byte Set = 0;
                string Tip = string.Empty;
                PropertyInfo pInfo = UniemensDipendentiCorrente.GetType().GetProperty("Settimana" + i.ToString());
                if (pInfo.GetValue(UniemensDipendentiCorrente, null) != null)
                    Set = (byte)pInfo.GetValue(UniemensDipendentiCorrente, null);
                pInfo = UniemensDipendentiCorrente.GetType().GetProperty("TipoCopertura" + i.ToString());
                if (pInfo.GetValue(UniemensDipendentiCorrente, null) != null)
                    Tip = (string)pInfo.GetValue(UniemensDipendentiCorrente, null);
                // A slot whose week is null or 0 counts as empty and is skipped. Tip starts as an
                // empty string, so a slot with a week but no coverage code is still kept.
                if (Set != 0 && Tip != null)
                    LSettimane.Add(Set, Tip);
            }
            // The code 1 takes the add branch. Any other TipoOperazSettimane value takes the
            // removal branch.
            if (TipoOperazSettimane == 1)
            {
                // Verifica che non capiti la stessa settimana
                 if (LSettimane.ContainsKey(settimana))
                {
                    MessageBox.Show("Attenzione settimana già esistente", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
                // A newly added week gets the default coverage code "X". CambiaTipoCopertura can
                // change it later.
                LSettimane.Add(settimana, "X");
            }
            else
            {
                if (MessageBox.Show("Confermi la cancellazione della settimana e di tutti gli eventi associati?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                // The week is removed both from the in-memory slots and, through provider, from
                // storage along with its events. This happens only after the user has confirmed.
                LSettimane.Remove(settimana);
                provider.CancellaUniemensdipSettimana(UniemensDipendentiCorrente.Id, settimana);
            }
            // Azzera i valori
            for (int i = 1; i <= 6; i++)
            {
                PropertyInfo pInfo = UniemensDipendentiCorrente.GetType().GetProperty("Settimana" + i.ToString());
                pInfo.SetValue(UniemensDipendentiCorrente, null, null);
                pInfo = UniemensDipendentiCorrente.GetType().GetProperty("TipoCopertura" + i.ToString());
                pInfo.SetValue(UniemensDipendentiCorrente, string.Empty, null);
            }
            // Carica la copertura dal dizionario
            var OrderedDictionary = from entry in LSettimane orderby entry.Key ascending select entry;
            int Contatore = 1;
            foreach (var item in OrderedDictionary)
            {
                PropertyInfo pInfo = UniemensDipendentiCorrente.GetType().GetProperty("Settimana" + Contatore.ToString());
                pInfo.SetValue(UniemensDipendentiCorrente, item.Key, null);
                pInfo = UniemensDipendentiCorrente.GetType().GetProperty("TipoCopertura" + Contatore.ToString());
                pInfo.SetValue(UniemensDipendentiCorrente, item.Value, null);
                Contatore++;
            }
            // The rewritten slots are saved and the per-week events are reloaded, so the page
            // matches the stored state.
            provider.AggiornaUniemensdip(UniemensDipendentiCorrente);
            CaricaEventiperSettimana();
        }
        #endregion

        #region Periodo di riferimento
        public void VediPageUniemensdipendenteGiorno()
        {
            Libreria.InfoPage.VediPage<UCUniemensGiorni>(ListaUC, this);
        }

        private void NuovoUniemensDipGiorno()
        {
            // A new day record is linked to the current employee by Id. UniemensDipendentiCorrente
            // must therefore already be saved for the link to mean anything.
            UniemensDipendenteGiornoCorrente = new Uniemensgiorno();
            UniemensDipendenteGiornoCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            Libreria.InfoPage.VediPage<UCUniemensGiorni>(ListaUC, this);
        }

        private void AggiornaUniemensDipGiorno()
        {
            provider.AggiornaUniemensDipGiorno(UniemensDipendenteGiornoCorrente);
            // The day events are reloaded before Esci, so the previous page shows the saved
            // change.
            CaricaEventiperGiorno();
            Esci();
        }

        private bool CanCancellaUniemensDipGiorno() => UniemensDipendenteGiornoCorrente == null ? false : UniemensDipendenteGiornoCorrente.Id == 0 ? false : true;

        private void CancellaUniemensDipGiorno()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaUniemensDipGiorno(UniemensDipendenteGiornoCorrente);
            CaricaEventiperGiorno();
            Esci();

        }
        #endregion

        #region Periodo sospensione Casa
        public void VediPageUniemensdipendenteGiornoDettaglio()
        {
            Libreria.InfoPage.VediPage<UCUniemensGiorniDettaglio>(ListaUC, this);
        }

        private void NuovoUniemensDipGiornoDettaglio()
        {
            UniemensDipendenteGiornoDettaglioCorrente = new Uniemensgiornodettaglio();
            // A detail row is linked to the current day record. A day must be selected, and saved,
            // before a detail can be added under it.
            UniemensDipendenteGiornoDettaglioCorrente.IdUniemensGiorno = UniemensDipendenteGiornoCorrente.Id;
            Libreria.InfoPage.VediPage<UCUniemensGiorniDettaglio>(ListaUC, this);
        }

        private void AggiornaUniemensDipGiornoDettaglio()
        {
            provider.AggiornaUniemensDipGiornoDettaglio(UniemensDipendenteGiornoDettaglioCorrente);
            CaricaEventiperGiorno();
            // Esci is called twice here and in CancellaUniemensDipGiornoDettaglio, whereas the
            // day-level save and delete call it once.
            Esci();
            Esci();
        }

        private bool CanCancellaUniemensDipGiornoDettaglio() => UniemensDipendenteGiornoDettaglioCorrente == null ? false : UniemensDipendenteGiornoDettaglioCorrente.Id == 0 ? false : true;

        private void CancellaUniemensDipGiornoDettaglio()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaUniemensDipGiornoDettaglio(UniemensDipendenteGiornoDettaglioCorrente);
            CaricaEventiperGiorno();
            Esci();
            Esci();
        }
        #endregion

        #region CIG
        public void CaricaUniemensdipCIGAnnomese()
        {
            // Loads the year-month periods that have CIG data for the current employee. These feed
            // the choice of UniemensCIGAnnomese.
            LUniemensCIGAnnomese = provider.GetAnnomeseUniemensdipCIG(UniemensDipendentiCorrente.Id);
        }


        private void NuovoUniemensdipCIG()
        {
            // Clearing the period and both lists starts a blank CIG entry.
            // CanNuovaSettimUniemensdipCIG stays false until a year-month is entered.
            UniemensCIGAnnomese = string.Empty;
            LUniemensCIG = new ObservableCollection<Uniemenscig>();
            LUniemensCIGDiffAccredito = new ObservableCollection<Uniemenscig>();
            VediPageUniemensdipCIG();
        }

        public void VediPageUniemensdipCIG()
        {
            Libreria.InfoPage.VediPage<UCUniemensCIG>(ListaUC, this);
        }


        /// <summary>
        /// The CIG rows of the current employee and period are split by Settimana. Rows with a week
        /// go to LUniemensCIG, while week-0 rows, which carry the credit differences, go to
        /// LUniemensCIGDiffAccredito.
        /// </summary>
        public void CaricaUniemensdipCIGSettimane()
        {
            LUniemensCIG = new ObservableCollection<Uniemenscig>();
            LUniemensCIGDiffAccredito = new ObservableCollection<Uniemenscig>();
            ObservableCollection<Uniemenscig> Lista = provider.GetUniemensCIG(UniemensDipendentiCorrente.Id, UniemensCIGAnnomese);
            foreach (Uniemenscig item in Lista)
            {
                if (item.Settimana != 0)
                    LUniemensCIG.Add(item);
                else
                    LUniemensCIGDiffAccredito.Add(item);
            }
        }

        private void NuovaSettimUniemensdipCIG()
        {
            // The year-month must pass VerificaAnnoMeseUniemensdip.
            // VediPageUniemensdipCIGSettimana parses that string by position, so the check has to
            // succeed before the page is shown.
            if (!VerificaAnnoMeseUniemensdip(UniemensCIGAnnomese))
            {
                MessageBox.Show("Attenzione il campo anno-mese deve essere inserito nella forma AAAA-MM", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            UniemensCIGCorrente = new Uniemenscig();
            UniemensCIGCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            UniemensCIGCorrente.AnnoMese = UniemensCIGAnnomese;
            VediPageUniemensdipCIGSettimana();
        }
        private bool CanNuovaSettimUniemensdipCIG() => string.IsNullOrEmpty(UniemensCIGAnnomese) ? false : true;

        public void VediPageUniemensdipCIGSettimana()
        {
            // The code expects the "AAAA-MM" layout: characters 0 to 3 give the year and
            // characters 5 and 6 give the month.
            int Anno = Convert.ToInt32(UniemensCIGAnnomese.Substring(0, 4));
            int Mese = Convert.ToInt32(UniemensCIGAnnomese.Substring(5, 2));
            DateTime DataInizio = new DateTime(Anno, Mese, 1);
            // Adding one month and subtracting one day gives the last day of the month. For a
            // 30-day month, day 1 becomes day 30.
            DateTime DataFine = DataInizio.AddMonths(1).AddDays(-1);
            int SettInizio = Varie.SettimanaEmens(DataInizio);
            int SettFine = Varie.SettimanaEmens(DataFine);
            LUniemensCIGSettimane = new ObservableCollection<byte>();
            // The offered weeks run from the week of the month's first day to the week of its last
            // day, inclusive. If Varie.SettimanaEmens returns 9 and 13, the list is 9, 10, 11, 12
            // and 13.
            for (int i = SettInizio; i <= SettFine; i++)
                LUniemensCIGSettimane.Add((byte)i);
            // The event codes and the types "1" and "2" are filled only once per view model. Later
            // calls keep the existing collections.
            if (LUniemensCIGEventi == null)
            {
                LUniemensCIGEventi = new ObservableCollection<string>();
                LUniemensCIGEventi.Add("CGO");
                LUniemensCIGEventi.Add("CGS");
                LUniemensCIGEventi.Add("CGD");
                LUniemensCIGEventi.Add("SOL");
            }
            if (LUniemensCIGTipo == null)
            {
                LUniemensCIGTipo = new ObservableCollection<string>();
                LUniemensCIGTipo.Add("1");
                LUniemensCIGTipo.Add("2");
            }
                
            Libreria.InfoPage.VediPage<UCUniemensCIGSettimana>(ListaUC, this);
        }

        private void AggiornaUniemensdipCIG()
        {
            // Evento settimana non ho differenze di accredito
            if (UniemensCIGCorrente.Id == 0)
            {
                // For a new entry, the same week with the same TipoCopertura may appear only once
                // in the loaded list.
                if (LUniemensCIG !=null)
                {
                    if (LUniemensCIG.FirstOrDefault(z => z.Settimana == UniemensCIGCorrente.Settimana && z.TipoCopertura == UniemensCIGCorrente.TipoCopertura) != null)
                    {
                        MessageBox.Show("Attenzione esiste già questo evento per questa settimana.", Libreria.InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
                // A new entry is saved twice from the same object. The first save is the week row
                // with DifferenzeAccredito set to 0. Then the entered differences are restored,
                // Settimana is set to 0 and the object is saved again, which gives the week-0 form
                // that CaricaUniemensdipCIGSettimane puts in LUniemensCIGDiffAccredito.
                short? sDifferenze = UniemensCIGCorrente.DifferenzeAccredito;
                UniemensCIGCorrente.DifferenzeAccredito = (short)0;
                provider.AggiornaUniemensdipCIG(UniemensCIGCorrente);
                UniemensCIGCorrente.DifferenzeAccredito = sDifferenze;
                UniemensCIGCorrente.Settimana = (byte)0;
                provider.AggiornaUniemensdipCIG(UniemensCIGCorrente);
            }
            else
            {
                // Aggiorna solo le differenze di accredito
                provider.AggiornaUniemensdipCIG(UniemensCIGCorrente);
            }

            Esci();
        }

        /// <summary>
        /// An existing row can always be saved. A new row needs a week other than 0, because a new
        /// entry is first stored as a week row.
        /// </summary>
        private bool CanAggiornaUniemensdipCIG() => UniemensCIGCorrente == null ? false : UniemensCIGCorrente.Id != 0 ? true : UniemensCIGCorrente.Settimana == 0 ? false : true;

        private void CancellaUniemensdipCIG()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaUniemensdipCIG(UniemensCIGCorrente);
            Esci();
        }
        /// <summary>
        /// Enabled whenever any CIG week rows are loaded, regardless of which row
        /// UniemensCIGCorrente is.
        /// </summary>
        private bool CanCancellaUniemensdipCIG() => LUniemensCIG == null ? false : LUniemensCIG.Count() == 0 ? false : true;
        #endregion

        #region Variazioni
        public void CaricaUniemensdipVariazioni()
        {
            LUniemensVariazioni = provider.GetUniemensVariazioni(UniemensDipendentiCorrente.Id);
        }
        private void NuovoUniemensdipVariazioni()
        {
            UniemensVariazioniCorrente = new Uniemensvariazioni();
            UniemensVariazioniCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            VediPageUniemensdipVariazioni();
        }

        public void VediPageUniemensdipVariazioni()
        {
            Libreria.InfoPage.VediPage<UCUniemensVariazioni>(ListaUC, this);
        }

        private void AggiornaUniemensdipVariazioni()
        {
            // The year-month format is checked with the same routine and message as the CIG
            // section.
            if (!VerificaAnnoMeseUniemensdip(UniemensVariazioniCorrente.AnnoMese))
            {
                MessageBox.Show("Attenzione il campo anno-mese deve essere inserito nella forma AAAA-MM", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            // Only one variation per year-month is allowed. Unlike the debit/credit save, this
            // check does not look at Id.
            if (LUniemensVariazioni.FirstOrDefault(z => z.AnnoMese == UniemensVariazioniCorrente.AnnoMese) != null)
            {
                MessageBox.Show("Attenzione dati già presenti per questo periodo.", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            provider.AggiornaUniemensdipVariazioni(UniemensVariazioniCorrente);

            Esci();

        }

        /// <summary>
        /// Saving requires a non-empty AnnoMese. The format itself is checked only in
        /// AggiornaUniemensdipVariazioni.
        /// </summary>
        private bool CanAggiornaUniemensdipVariazioni() => UniemensVariazioniCorrente == null ? false : string.IsNullOrEmpty(UniemensVariazioniCorrente.AnnoMese) ? false : true;

        private void CancellaUniemensdipVariazioni()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaUniemensdipVariazioni(UniemensVariazioniCorrente);

            Esci();

        }
        /// <summary>
        /// Only a stored variation (Id not 0) can be deleted.
        /// </summary>
        private bool CanCancellaUniemensdipVariazioni() => UniemensVariazioniCorrente == null ? false : UniemensVariazioniCorrente.Id == 0 ? false : true;
        #endregion

        #region Dati Riferimento
        public void CaricaUniemensMesePrecedente()
        {
            // Loads the previous-month reference list for the current employee by its Id.
            LUniemensMesePrecedente = provider.GetListaUniemensMesePrec(UniemensDipendentiCorrente.Id);
        }


        public void VediPageUniemensdipendenteMesePrecente()
        {
            // The previous-month week events are loaded before the page is shown, so it opens with
            // data already in place.
            CaricaEventiperSettimanaMesePrec();
            Libreria.InfoPage.VediPage<UCUniemensMesePrec>(ListaUC, this);
        }

        #endregion
    }
}

#pragma warning disable 1591

using System;
using System.Linq;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using System.Reflection;
using Controlli;
using Uniemens.Model;
using Uniemens.VVModel;
using Uniemens.DataAccess;
using Uniemens.DialogRicerca;
using Main.VVModel;
using System.Text.Json;
using Libreria;
using Libreria.Model;
using CalcoliMensili.VVModel;
using CalcoliMensili.Model;
using CalcoliMensili.DataAccess;
using ControlliTelematici.DataAccess;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        private void EseguiOperazioniStraordinarieUniemensThread()
        {
            DateTime datainiziomese = default, datafinemese = default;

            CalcoliMensiliProvider calcoliprovider = new CalcoliMensiliProvider();
            CalcoliMensiliVVM calcolimensilivvm = new CalcoliMensiliVVM(calcoliprovider);

            // Rebuilt on every run. An employee is added once for each matching detail, so the
            // same record can appear more than once.
            UniemensCorrezioneCorrente.ListaUniemensDipendenti = new ObservableCollection<Uniemensdipendenti>();
            List<presenzecodici> lcodicipresenze = provider.CaricaPresenzeCodici();

            foreach (Uniemens.Model.Aziendeenti recordenti in AziendaCorrente.AziendeEnti)
            {
                bool warning = false;
                CalcoliMensili.Model.Aziende recordaziendacalcoli = new CalcoliMensili.Model.Aziende();
                Libreria.GestioneDB.CopiaProprieta(AziendaCorrente, recordaziendacalcoli);

                ObservableCollection<CalcoliMensili.Model.Aziendeattivita> laziendeattivita = calcoliprovider.CaricaAttivita(recordaziendacalcoli);

                ObservableCollection<Autorizzazionicig> lautorizzazionicig = new ObservableCollection<Autorizzazionicig>();
                lautorizzazionicig = calcoliprovider.CaricaAutorizzazioniCig(recordenti.Id, AnnoCorrente, MeseCorrente);
                // Only authorisations of type "T" are processed; the check inside repeats this
                // filter.
                foreach (Autorizzazionicig recordautcig in lautorizzazionicig.Where(z => z.Tipo == "T"))
                {
                    DateTime dt = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    DateTime dt2 = dt.AddMonths(1).AddDays(-1);

                    if (recordautcig.Tipo == "T")
                    {
                        int settimanainizio = 0;
                        int settimanafine = 0;
                        int settimanarif = 0;
                        foreach (Autorizzazionecigdettaglio recordautcigdett in recordautcig.Autorizzazionecigdettaglio)
                        {
                            string codiceevento;

                            List<presenze> lpresenze = provider.CaricaPresenzeCedolino(recordautcigdett.Cedolino.Id);

                            CalcoliMensili.Model.Aziendeattivita recordaziendaattivita = laziendeattivita.FirstOrDefault(x => x.Id == recordautcigdett.Cedolino.Variante.IdAziendeAttivita);

                            string codicecomune = recordautcigdett.Cedolino.Variante.CodiceLuogoLavoro;
                            // When the variant has no workplace code, the municipality of the
                            // registered office of the activity is used. This needs the activity
                            // to be among those loaded for the company, or it throws.
                            if (String.IsNullOrEmpty(codicecomune)) codicecomune = recordaziendaattivita.ComuneSede;

                            ObservableCollection<Uniemens.Model.Uniemens> luniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, recordenti.Id, false);
                            Model.Uniemens recorduniemens = luniemens.FirstOrDefault(z => z.CodiceFiscale == recordautcigdett.Cedolino.Anagrafica.CodiceFiscale && z.CodiceComune == codicecomune);
                            // Employees with no return record for this tax code and municipality
                            // are skipped without being listed in Resoconto.
                            if (recorduniemens == null) continue;

                            Resoconto += recorduniemens.Cognome + " " + recorduniemens.Nome + " " + recordautcigdett.DataInizio.ToShortDateString() + "-" + recordautcigdett.DataFine.ToShortDateString() + Environment.NewLine;

                            UniemensCorrezioneCorrente.ListaUniemensDipendenti.Add(recorduniemens);
                            bool lavpartagr = false;
                            switch (recorduniemens.TipoLavoratore)
                            {
                                case "SC":
                                case "SY":
                                case "SR":
                                case "SX":
                                case "ST":
                                case "SZ":
                                case "SI":
                                    lavpartagr = true;
                                    break;
                            }

                            settimanainizio = LibreriaPaghe.Varie.SettimanaEmens(recordautcigdett.DataInizio);
                            settimanafine = LibreriaPaghe.Varie.SettimanaEmens(recordautcigdett.DataFine);
                            settimanarif = 0;

                            // Both calls only fill the start and end dates through ref parameters,
                            // and nothing later in this method reads them.
                            LibreriaPaghe.Varie.PeriodoDaSettimanaEmens(recordautcigdett.DataInizio.Year, recordautcigdett.DataInizio.Month, settimanainizio, ref datainiziomese, ref datafinemese);
                            if (settimanainizio != settimanafine)
                            {
                                LibreriaPaghe.Varie.PeriodoDaSettimanaEmens(recordautcigdett.DataInizio.Year, recordautcigdett.DataInizio.Month, settimanafine, ref datainiziomese, ref datafinemese);
                            }

                            // Uses the field mesecorrente while the rest of the method uses the
                            // property MeseCorrente; the two can differ, so changing either one
                            // moves the course window independently of the authorisation month.
                            DateTime datarifcorsini = new DateTime(AnnoCorrente, mesecorrente, 1);
                            // The course window starts at the later of the first day of the month
                            // and the contract variant's start date, so weeks before the variant
                            // began get no week slot.
                            if (recordautcigdett.Cedolino.Variante.Decorrenza > datarifcorsini) datarifcorsini = recordautcigdett.Cedolino.Variante.Decorrenza;
                            // The window ends at the month's last day unless the variant's end
                            // date or the dismissal date comes earlier; with a dismissal on the
                            // 10th, later weeks are left out.
                            DateTime datafinecorso = new DateTime(AnnoCorrente, mesecorrente, 1).AddMonths(1).AddDays(-1);
                            if (recordautcigdett.Cedolino.Variante.DataFine != null && recordautcigdett.Cedolino.Variante.DataFine < datafinecorso) datafinecorso = (DateTime)recordautcigdett.Cedolino.Variante.DataFine;
                            if (recordautcigdett.Cedolino.Rapporto.DataLicenziamento != null && recordautcigdett.Cedolino.Rapporto.DataLicenziamento < datafinecorso) datafinecorso = (DateTime)recordautcigdett.Cedolino.Rapporto.DataLicenziamento;

                            List<SettimaneEmens> lsettimaneemens = new List<SettimaneEmens>();
                            // When the variant starts after it ends, or after the dismissal date,
                            // the list stays empty. A later lookup at line 177 then finds nothing,
                            // and reading SettimanaNelMese on that null result throws.
                            if (datafinecorso >= datarifcorsini)
                            {
                                int prsett = LibreriaPaghe.Varie.SettimanaEmens(datarifcorsini);
                                int ulsett = LibreriaPaghe.Varie.SettimanaEmens(datafinecorso);
                                // Builds at most six slots, numbered 1 to 6 within the month, each
                                // pairing a position with bridator week code. Example: the first week
                                // is 18 and the last is 22, giving slots 1-5 mapped to 18-22.
                                for (int i = 1; i < 7; i++)
                                {
                                    int prcurved = prsett + i - 1;
                                    if (prcurved <= ulsett)
                                    {
                                        SettimaneEmens recordset = new SettimaneEmens();
                                        recordset.Settimana = prcurved;
                                        recordset.SettimanaNelMese = i;
                                        lsettimaneemens.Add(recordset);
                                    }
                                }
                            }
                            codiceevento = string.Empty;
                            // The event code comes from the detail's CIG type, then the
                            // authorisation's fund type. The order of the checks matters: a later
                            // match overrides an earlier one, so fund "A" or "F" wins over the
                            // decree flag. Only Tipo "T" reaches this point, so the non-"T"
                            // branches never run.
                            switch (recordautcigdett.Tipocig)
                            {
                                case "M":
                                case "O":
                                    codiceevento = "CGO";
                                    if (recordautcig.Tipo == "T") codiceevento = "COR";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "AOA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "AOR";
                                    break;
                                case "S":
                                    codiceevento = "CGS";
                                    if (recordautcig.Tipo == "T") codiceevento = "CSR";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "AOA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "AOR";
                                    break;
                                case "C":
                                    codiceevento = "CGS";
                                    if (recordautcig.Tipo == "T") codiceevento = "CSR";
                                    if (recordautcig.swDlgs1482015 == true)
                                    {
                                        if (recordautcig.Tipo == "T") codiceevento = "SLR";
                                        else codiceevento = "SOL";
                                    }
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "ASA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "AOR";
                                    break;
                                case "D":
                                    codiceevento = "CGD";
                                    if (recordautcig.Tipo == "T") codiceevento = "CDR";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "A") codiceevento = "AOA";
                                    if (recordautcig.Tipo == "T" && recordautcig.TipoFondo == "F") codiceevento = "ASR";
                                    break;
                            }
                            if (recorduniemens.Tsettimane == null) recorduniemens.Tsettimane = new ObservableCollection<Uniemenssettimane>();

                            // Goes through every week code the authorisation detail covers. Week
                            // records are only added when the detail belongs to the current year
                            // and month, so earlier periods add nothing to the weekly table.
                            for (int settinizio = settimanainizio; settinizio <= settimanafine; settinizio++)
                            {
                                settimanarif++;
                                if (recordautcigdett.Anno == AnnoCorrente && recordautcigdett.Mese == mesecorrente)
                                {
                                    // A week already holding this event code is left alone, which
                                    // keeps repeat runs from adding duplicate week rows.
                                    Model.Uniemenssettimane recordsettimaente = recorduniemens.Tsettimane.FirstOrDefault(z => z.Settimana == settinizio && z.CodiceEvento == codiceevento);
                                    if (recordsettimaente == null)
                                    {
                                        recordsettimaente = new Model.Uniemenssettimane();
                                        recorduniemens.Tsettimane.Add(recordsettimaente);
                                        recordsettimaente.Settimana = (byte)settinizio;
                                        recordsettimaente.CodiceEvento = codiceevento;
                                        recordsettimaente.IdUniemensdipendenti = recorduniemens.Id;
                                        // The slot number picks which of the numbered properties
                                        // Settimana1..6 and TipoCopertura1..6 on the record gets
                                        // written. The week must lie inside the window built above
                                        // or FirstOrDefault returns null.
                                        int settimanamese = lsettimaneemens.FirstOrDefault(z => z.Settimana == settinizio).SettimanaNelMese;
                                        // The property is found by name at run time, so renaming
                                        // Settimana1..6 on the model breaks this only when it
                                        // runs, with no build error.
                                        System.Reflection.PropertyInfo property = recorduniemens.GetType().GetProperty("Settimana" + settimanamese);
                                        property.SetValue(recorduniemens, (byte)settinizio);

                                        System.Reflection.PropertyInfo proptipocopertura = recorduniemens.GetType().GetProperty("TipoCopertura" + settimanamese);
                                        // A slot already marked "X" or "2" becomes "2". Any other
                                        // slot, including an empty one, becomes "1", so running
                                        // this again over the same week keeps the value steady.
                                        if (proptipocopertura.GetValue(recorduniemens) != null && (proptipocopertura.GetValue(recorduniemens).ToString() == "X" || proptipocopertura.GetValue(recorduniemens).ToString() == "2")) proptipocopertura.SetValue(recorduniemens, "2");
                                        else proptipocopertura.SetValue(recorduniemens, "1");
                                    }
                                }
                            }
                            if (recordautcigdett.Anno == AnnoCorrente && recordautcigdett.Mese == mesecorrente)
                            {
                                // warning is set to false at the start of each institution and
                                // never changes inside this method, so this check always passes.
                                if (!warning)
                                {
                                    // Week 0 holds the totals for the whole month for each event
                                    // code. DifferenzeAccredito adds up here across every detail
                                    // with the same code, so running twice for one period doubles
                                    // the sum.
                                    Model.Uniemenssettimane recordsettimanamese = recorduniemens.Tsettimane.FirstOrDefault(z => z.Settimana == 0 && z.CodiceEvento == codiceevento);
                                    if (recordsettimanamese == null)
                                    {
                                        recordsettimanamese = new Model.Uniemenssettimane();
                                        recorduniemens.Tsettimane.Add(recordsettimanamese);
                                        recordsettimanamese.Settimana = 0;
                                        recordsettimanamese.CodiceEvento = codiceevento;
                                        recordsettimanamese.DifferenzeAccredito = 0;
                                        recordsettimanamese.IdUniemensdipendenti = recorduniemens.Id;
                                    }
                                    recordsettimanamese.DifferenzeAccredito += recordautcigdett.DifferenzeAccredito;    //Somma del campo difaccre al record esistente
                                }
                            }
                            // Only the worker types listed in the switch above get a separate
                            // credit-difference row per event code. Here too the amount adds to
                            // what is already stored.
                            if (lavpartagr)
                            {
                                Model.Uniemensdifferenzeaccredito recordudifaccre = recorduniemens.TUniemensdifferenzeaccredito.FirstOrDefault(z => z.CodiceEvento == codiceevento);
                                if (recordudifaccre == null)
                                {
                                    recordudifaccre = new Model.Uniemensdifferenzeaccredito();
                                    recorduniemens.TUniemensdifferenzeaccredito.Add(recordudifaccre);
                                    recordudifaccre.CodiceEvento = codiceevento;
                                    recordudifaccre.DiffGiorniSettimAccredito = 0;
                                }
                                // .Value throws if this detail has no DifferenzeAccredito, unlike
                                // the nullable addition used for week 0.
                                recordudifaccre.DiffGiorniSettimAccredito = recordudifaccre.DiffGiorniSettimAccredito + recordautcigdett.DifferenzeAccredito.Value;
                            }
                            // The day range is clipped to the current month: a detail starting in
                            // an earlier month starts at day 1, and one ending later stops at the
                            // month's last day.
                            int giorniniziocigint = recordautcigdett.DataInizio.Day;
                            if (recordautcigdett.DataInizio < dt) giorniniziocigint = 1;
                            int giornifinecigint = 0;
                            giornifinecigint = recordautcigdett.DataFine.Day;
                            if (recordautcigdett.DataFine > dt2) giornifinecigint = dt2.Day;
                            for (int giorno = giorniniziocigint; giorno <= giornifinecigint; giorno++)
                            {
                                Model.Uniemensgiorno recorduniemensgio = recorduniemens.TUniemensgiorno.FirstOrDefault(z => z.Giorno == giorno);

                                //Prende le ore dal record delle presenze
                                int oregg = 0;
                                // Attendance dates are built from AnnoCorrente/MeseCorrente and
                                // the day number, so only records inside the current month match.
                                // With several codes on one day, the last code of type "C" decides
                                // the hours.
                                foreach (presenze recordpres in lpresenze.Where(z => z.Data == new DateTime(AnnoCorrente, MeseCorrente, giorno) && z.IdCodicePresenza != null))
                                {
                                    // If the attendance code id is missing from the loaded code
                                    // list, recordpresenzacodici is null and reading bridator property
                                    // throws.
                                    presenzecodici recordpresenzacodici = lcodicipresenze.FirstOrDefault(z => z.Id == recordpres.IdCodicePresenza);
                                    // Example: 7.5 hours are stored as 750. The cast to short
                                    // overflows above 327.67 hours.
                                    if (recordpresenzacodici.TipoEventoCollegato == "C") oregg = (short)(recordpres.Valore * 100);     //Trasforma le ore in centesimi come richiesto dal file telematico
                                }

                                // A day gets a detail only when a day record already exists and
                                // hours were found; days without such a record are skipped and
                                // none is created.
                                if (recorduniemensgio != null && oregg > 0)
                                {
                                    Uniemens.Model.Uniemensgiornodettaglio recorduniemensgiodettaglio = recorduniemensgio.Uniemensgiornodettaglio.FirstOrDefault(z => z.CodiceEvento == codiceevento);
                                    // A day already holding this event code keeps bridator first detail
                                    // and hours, so running again changes nothing.
                                    if (recorduniemensgiodettaglio == null)
                                    {
                                        recorduniemensgio.TipoCopertura = "1";
                                        recorduniemensgio.Lavorato = false;
                                        recorduniemensgiodettaglio = new Model.Uniemensgiornodettaglio();
                                        recorduniemensgiodettaglio.CodiceEvento = codiceevento;
                                        recorduniemensgiodettaglio.IdentEventoCigTipo = recordautcig.Tipo;
                                        recorduniemensgiodettaglio.IdentEventoCigNumero = recordautcig.NumeroAutorizzazione;
                                        recorduniemensgiodettaglio.NumeroOreEvento = oregg;
                                        recorduniemensgio.Uniemensgiornodettaglio.Add(recorduniemensgiodettaglio);
                                    }
                                }
                            }
                            // Saves the weeks, week 0, credit differences and days together, once
                            // per authorisation detail.
                            provider.AggiornaUniemensdipSettimaneGiorni(recorduniemens);
                        }
                    }
                }
            }
            MessageBox.Show("Fine calcolo");
        }

        #region Uniemens Sindacati
        public void CaricaUniemensSindacati()
        {
            LUniemensSindacati = provider.GetUniemensSindacati(UniemensAziendaCorrente.Id);
        }
        private void NuovoUniemensSindacato()
        {
            UniemensSindacatoCorrente = new Model.Uniemenssindacati();
            UniemensSindacatoCorrente.IdUniemensAzienda = UniemensAziendaCorrente.Id;
            VediPageUniemensSindacati();
        }
        public void VediPageUniemensSindacati()
        {
            InfoPage.VediPage<UCUniemensSindacato>(ListaUC, this);
        }
        private void AggiornaUniemensSindacato()
        {
            provider.AggiornaUniemensSindacato(UniemensSindacatoCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensSindacato()
        {
            if (UniemensSindacatoCorrente == null) return false;
            // Saving requires a year-month, at least one member and both contract and federation
            // codes.
            return (!string.IsNullOrEmpty(UniemensSindacatoCorrente.AnnoMese) && UniemensSindacatoCorrente.NumeroIscritti != 0 && !string.IsNullOrEmpty(UniemensSindacatoCorrente.CodiceContratto) && !string.IsNullOrEmpty(UniemensSindacatoCorrente.CodiceFederazione));
        }
        private void CancellaUniemensSindacato()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaUniemensSindacato(UniemensSindacatoCorrente);
            Esci();
        }
        private bool CanCancellaUniemensSindacato()
        {
            if (UniemensSindacatoCorrente == null) return false;
            // Only records already saved, meaning those with a nonzero Id, can be deleted.
            return (UniemensSindacatoCorrente.Id != 0);
        }
        #endregion

        #region Uniemens Info Aggiuntive Causali Contributo Dipendente
        private void InfoAggCausaliContribUniemensdip()
        {
            Pannello.Visibility = Visibility.Collapsed;
            ObservableCollection<Model.Codicidm> codicidm = provider.GetCodiciDM();
            // Only DM codes marked for additional info can be chosen as causals.
            LCodiciInfoAggCausaliContrib = new ObservableCollection<Model.Codicidm>(codicidm.Where(z => z.swInfoAgg == true));
            UniemensInfoAggCorrente = new Model.Uniemensinfoagg();
            InfoPage.VediPage<UCUniemensInfoAggCausaliContribVisualizza>(ListaUC, this);
        }
        private void NuovoUniemensdipInfoAgg()
        {
            UniemensInfoAggCorrente = new Model.Uniemensinfoagg();
            UniemensInfoAggCorrente.IdUniemensDipendenti = UniemensDipendentiCorrente.Id;
            VediPageUniemensdipInfoAgg();
        }
        public void VediPageUniemensdipInfoAgg()
        {
            InfoPage.VediPage<UCUniemensInfoAggCausaliContrib>(ListaUC, this);
        }
        public void CaricaUniemensdipInfoAgg()
        {
            LUniemensInfoAgg = provider.GetUniemensdipInfoAgg(UniemensDipendentiCorrente.Id);
        }
        private void AggiornaUniemensdipInfoAgg()
        {
            // The duplicate check and the AAAA-MM format check run only on insert; editing an
            // existing record skips both. Duplicates are looked for only in the loaded
            // LUniemensInfoAgg list.
            if (UniemensInfoAggCorrente.Id == 0)
            {
                Model.Uniemensinfoagg recordesistente = LUniemensInfoAgg.FirstOrDefault(z => z.CodiceCausale == UniemensInfoAggCorrente.CodiceCausale && z.AnnoMese == UniemensInfoAggCorrente.AnnoMese);
                if (recordesistente != null)
                {
                    MessageBox.Show("Attenzione il codice risulta già presente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                if (!VerificaAnnoMeseUniemensdip(UniemensInfoAggCorrente.AnnoMese))
                {
                    MessageBox.Show("Attenzione il campo anno-mese deve essere inserito nella forma AAAA-MM", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            provider.AggiornaUniemensdipInfoAgg(UniemensInfoAggCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensdipInfoAgg()
        {
            if (UniemensInfoAggCorrente == null) return false;
            return (!string.IsNullOrEmpty(UniemensInfoAggCorrente.CodiceCausale));
        }
        private void CancellaUniemensdipInfoAgg()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaUniemensdipInfoAgg(UniemensInfoAggCorrente);
            Esci();
        }
        private bool CanCancellaUniemensdipInfoAgg()
        {
            if (UniemensInfoAggCorrente == null) return false;
            return (UniemensInfoAggCorrente.Id != 0);
        }
        #endregion

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Uniemens");
        }
        public void Esci()
        {
            StackPanelBoolProperty = false;
            InfoPage.EsciPage(ListaUC);
            // After the current page is closed, the stack of remaining pages is read. This assumes
            // at least one page is still there, otherwise Peek throws.
            UserControl page = ListaUC.Peek();
            if (page is UCUniemensDipendenti) StackPanelBoolProperty = true;
        }

        #region Gestione settimane ed eventi anagrafici
        /// <summary>
        /// Values 7-12 do the same steps as 1-6 but on the previous-month record, as the switch
        /// below shows.
        /// </summary>
        private int TipoOperazSettimane { get; set; }     //1=Ric Settimane, 2=Err settimane, 3=Ins eventi x settimana, 4= visualizza eventi per ins evento settimana, 5=Ric sett per canc, 6=Visualizza eventi per canc evento settimana
        private void CaricaDialogRicerca(ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> lista, string titolo)
        {
            IUniemensModalDialogHost windowDialog = new UCUniemensModelDialogHost(lista);
            windowDialog.Title = titolo;
            windowDialog.Show(DialogClosedSettimaneEventi);
        }
        private void DialogClosedSettimaneEventi(IUniemensModalDialogHost dialogHost)
        {
            string valorericerca = ((DialogRicerca.UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;

            // A dialog closed with no choice does nothing.
            if (String.IsNullOrEmpty(valorericerca)) return;

            object differenzeaccredito = null;

            switch (TipoOperazSettimane)
            {
                case 1:
                case 2:
                    VerificaSettimane(Convert.ToByte(valorericerca));
                    break;
                // A two-step flow: picking the week stores it and reopens the dialog for the
                // event, with the mode moved to 4 so the next close adds the event.
                case 3:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    TipoOperazSettimane = 4;
                    CaricaDialogRicerca(ListaEventi(), "Seleziona un evento da aggiungere");
                    break;
                case 4:
                    // If the credit-difference check refuses, nothing is saved, neither the
                    // employee record nor the week rows.
                    if (!DifferenzeAccreditoUniemens(UniemensDipendentiCorrente, valorericerca, out differenzeaccredito)) return;
                    provider.AggiornaUniemensdip(UniemensDipendentiCorrente);

                    //Aggiorna record nella tabella delle settimane
                    Model.Uniemenssettimane recordaggiuntasett = new Model.Uniemenssettimane();
                    recordaggiuntasett.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
                    recordaggiuntasett.Settimana = SettimanaperEvento;
                    recordaggiuntasett.CodiceEvento = valorericerca;
                    recordaggiuntasett.DifferenzeAccredito = 0;
                    // The week row is written with zero credit difference. The amount entered goes
                    // only into the week-0 row below, which holds the month totals.
                    provider.AggiornaUniemensdipSettimana(recordaggiuntasett);

                    //Aggiorna record nella tabella delle settimane con la settimana 0 (informazioni mese intero)
                    recordaggiuntasett = new Model.Uniemenssettimane();
                    recordaggiuntasett.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
                    recordaggiuntasett.Settimana = 0;
                    recordaggiuntasett.CodiceEvento = valorericerca;
                    // Convert.ToInt16 throws if the value given back does not fit in a short or
                    // cannot be converted.
                    recordaggiuntasett.DifferenzeAccredito = Convert.ToInt16(differenzeaccredito);
                    provider.AggiornaUniemensdipSettimana(recordaggiuntasett);
                    CaricaEventiperSettimana();
                    break;
                case 5:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    CancellaSettimanaEventi();
                    break;
                case 6:
                    Model.Uniemenssettimane recordcancellasett = new Model.Uniemenssettimane();
                    recordcancellasett.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
                    recordcancellasett.Settimana = SettimanaperEvento;
                    recordcancellasett.CodiceEvento = valorericerca;
                    provider.CancellaUniemensdipSettimanaEvento(recordcancellasett);
                    CaricaEventiperSettimana();
                    break;

                //Riferito al Mese Precedente
                case 7:
                case 8:
                    VerificaSettimaneMesePrec(Convert.ToByte(valorericerca));
                    break;
                // Same two-step flow as case 3, moving to mode 10 for the previous-month record.
                case 9:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    TipoOperazSettimane = 10;
                    CaricaDialogRicerca(ListaEventi(), "Seleziona un evento da aggiungere");
                    break;
                case 10:
                    if (!DifferenzeAccreditoUniemens(UniemensMesePrecCorrente, valorericerca, out differenzeaccredito)) return;
                    provider.AggiornaUniemensdipMesePrec(UniemensMesePrecCorrente);

                    //Aggiorna record nella tabella delle settimane
                    Model.Uniemenssettimane recordaggiuntasettmp = new Model.Uniemenssettimane();
                    recordaggiuntasettmp.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
                    recordaggiuntasettmp.Settimana = SettimanaperEvento;
                    recordaggiuntasettmp.CodiceEvento = valorericerca;
                    recordaggiuntasettmp.DifferenzeAccredito = 0;
                    provider.AggiornaUniemensdipMesePrecSettimana(recordaggiuntasettmp);

                    //Aggiorna record nella tabella delle settimane con la settimana 0 (informazioni mese intero)
                    recordaggiuntasettmp = new Model.Uniemenssettimane();
                    recordaggiuntasettmp.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
                    recordaggiuntasettmp.Settimana = 0;
                    recordaggiuntasettmp.CodiceEvento = valorericerca;
                    recordaggiuntasettmp.DifferenzeAccredito = Convert.ToInt16(differenzeaccredito);
                    provider.AggiornaUniemensdipMesePrecSettimana(recordaggiuntasettmp);
                    CaricaEventiperSettimanaMesePrec();
                    break;
                // Goes to the same deletion routine as case 5, with no separate handling for the
                // previous month.
                case 11:
                    SettimanaperEvento = Convert.ToByte(valorericerca);
                    CancellaSettimanaEventi();
                    break;
                case 12:
                    Model.Uniemenssettimane recordcancellasettmp = new Model.Uniemenssettimane();
                    recordcancellasettmp.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
                    recordcancellasettmp.Settimana = SettimanaperEvento;
                    recordcancellasettmp.CodiceEvento = valorericerca;
                    provider.CancellaUniemensdipMesePrecSettimanaEvento(recordcancellasettmp);
                    CaricaEventiperSettimanaMesePrec();
                    break;
            }
        }
        #endregion
    }
}

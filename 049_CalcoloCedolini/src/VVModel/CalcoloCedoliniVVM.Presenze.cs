/*
 * Loads and saves a payslip's attendance days and manages the manually entered lines of the
 * payslip body, as part of the payslip calculation view model. CaricaPresenze works out the period
 * to show, loads the attendance records from PresenzeProvider, filters them to the current payslip
 * and passes the result to PresenzeVVM. Attendance saving, deletion and time editing go through
 * PresenzeVVM and then reload the attendance or update the employee buffer. Body lines are edited
 * one at a time through VocecorpoCorrente: AbilitaCampiVocecorpo unlocks fields and hooks
 * LostFocus handlers, AggiornaVocicorpo stores the line, and DisabilitaCampiVocecorpo unhooks the
 * handlers and clears the editing state, so each enable must be followed by a disable.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM
    {
         #region Presenze

        /// <summary>
        /// Builds the attendance for the current employee and payslip. Employees without swPresenze
        /// get nothing, and PresenzeVVM keeps its previous state. The period starts as the calendar
        /// month and is narrowed to hiring and dismissal dates. Unless the payslip type has
        /// swCalendarioSfasato, it is also narrowed to the employment variant's validity. For
        /// example, a March period with hiring on 10 March and a variant starting on 15 March runs
        /// from 15 March to the end of March.
        /// </summary>
        public void CaricaPresenze()
            {
                // Added once for each day built in the extra-date branch below.
                int giorni = 1;
                DateTime datainizio;
                DateTime datafine;

                if (!DipendenteCorrente.swPresenze) return;

                PresenzeVVM.DipendenteCorrente = new Presenze.Model.Dipendenti();
                CaricaPresenzeVVMDipendentiOreGiorno();

                int mese = MeseCalendario;
                int anno = AnnoCalendario;

                // DateMese returns the month's first and last day through the out parameters.
                Libreria.InfoGlobali.DateMese(mese, anno, out datainizio, out datafine);
                if (DipendenteCorrente.DataAssunzione > datainizio) datainizio = DipendenteCorrente.DataAssunzione;
                if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null && DipendenteCorrente.RapportoLavoro.DataLicenziamento < datafine) datafine = (DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                if (CedolinitipiCorrente.swCalendarioSfasato == true)
                {
                }
                else
                {
                    if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > datainizio) datainizio = DipendenteCorrente.Rapportolavorovarianti.Decorrenza;
                    if (DipendenteCorrente.Rapportolavorovarianti.DataFine != null && DipendenteCorrente.Rapportolavorovarianti.DataFine < datafine) datafine = (DateTime)DipendenteCorrente.Rapportolavorovarianti.DataFine;
                }

                // Loads records for the whole narrowed span. The payslip filter is applied
                // afterwards in memory.
                ListaPresenzeMese = PresenzeProvider.GetCaricaPresenze(DipendenteCorrente.IdRapportoLavoro, DipendenteCorrente.IdRapportolavoroVarianti, CedolinoCorrente.Id, datainizio, datafine);
                if (CedolinitipiCorrente.swCalendarioSfasato == true)
                {
                }
                else
                {
                    if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > datainizio) datainizio = DipendenteCorrente.Rapportolavorovarianti.Decorrenza;
                    if (DipendenteCorrente.Rapportolavorovarianti.DataFine != null && DipendenteCorrente.Rapportolavorovarianti.DataFine < datafine) datafine = (DateTime)DipendenteCorrente.Rapportolavorovarianti.DataFine;
                }
                DipendenteCorrente.datainizio = datainizio;
                DipendenteCorrente.datafine = datafine;

                // A record belongs to this payslip when its IdCedolini is null (not yet assigned)
                // or equals the current payslip id. Records tied to other payslips are dropped.
                ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>(ListaPresenzeMese.Where(x => x.Data >= datainizio && x.Data <= datafine && (x.IdCedolini ?? CedolinoCorrente.Id) == CedolinoCorrente.Id));

                // When records exist for the period but none belong to this payslip, the sheet is
                // loaded again through the call that takes no payslip id, and the same filter is
                // applied.
                if (ListaPresenzeCedolino.Count() == 0 && ListaPresenzeMese.Count() != 0)
                {
                    ListaPresenzeMese = PresenzeProvider.GetCaricaPresenzeFoglioNuovo(DipendenteCorrente.IdRapportoLavoro, DipendenteCorrente.IdRapportolavoroVarianti, datainizio, datafine);
                    ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>(ListaPresenzeMese.Where(x => x.Data >= datainizio && x.Data <= datafine && (x.IdCedolini ?? CedolinoCorrente.Id) == CedolinoCorrente.Id));
                }
                // For an ordinary payslip in normal processing, no attendance means the Presenze
                // button is disabled on the panel.
                if (CedolinitipiCorrente.Tipo == "O" && (ListaPresenzeCedolino.Count() == 0) && TipoElaborazione == "N") this.Pannello.DisabilitaBottone("Presenze");


                // On an ordinary payslip with extra dates and a configured extra attendance code,
                // the attendance is rebuilt from those dates alone. This replaces everything
                // loaded above.
                if (CedolinitipiCorrente.Tipo == "O" && dipendentecorrente.RapportiPelreLixxtraDate != null && !Libreria.FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresExtra))
                {
                    // Sorting by start date lets the first item give the earliest start. The last
                    // item gives the end of the latest-starting range, which is then used as the
                    // load span.
                    dipendentecorrente.RapportiPelreLixxtraDate = new System.Collections.ObjectModel.ObservableCollection<CalcoloCedolini.Model.RapportiPelreLixxtraDate>(dipendentecorrente.RapportiPelreLixxtraDate.OrderBy(z => z.DataInizio));
                    bool trovati= false;
                    int idcodiceextra =(int) provider.DGpaghe.CodPresExtra;
                    datainizio = dipendentecorrente.RapportiPelreLixxtraDate.FirstOrDefault().DataInizio;
                    datafine = dipendentecorrente.RapportiPelreLixxtraDate.LastOrDefault().DataFine;
                    // One load covers the whole span. Each day of each range is then looked up in
                    // memory.
                    var presenzedatainizio = PresenzeProvider.GetCaricaPresenze(DipendenteCorrente.IdRapportoLavoro, DipendenteCorrente.IdRapportolavoroVarianti, CedolinoCorrente.Id , datainizio, datafine);
                    ListaPresenzeMese = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>();
                    ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>();


                    // Walks every calendar day of every range. A day is kept only if one of its
                    // code slots holds the extra code. Days without a record or without that code
                    // are skipped.
                    foreach (var extradate in dipendentecorrente.RapportiPelreLixxtraDate)
                    {
                        var data = extradate.DataInizio;
                        while (data <= extradate.DataFine)
                        {
                            var presen = presenzedatainizio.FirstOrDefault(z => z.Data == data);
                            if(presen != null)
                            {
                                bool swesisteextra = false;
                                foreach(var pres in presen.PresenzeGestioneCodici)
                                {
                                    if (pres.CodicePresenza != null && pres.CodicePresenza.Id == idcodiceextra) swesisteextra = true;
                                }
                                if (swesisteextra)
                                {
                                    ListaPresenzeMese.Add(presen);
                                    ListaPresenzeCedolino.Add(presen);
                                    trovati = true;
                                }
                            }
                             data = data.AddDays(1);
                        }
                    }
                    DipendenteCorrente.datainizio = datainizio;
                    DipendenteCorrente.datafine = datafine;
                    // If no stored day carries the extra code, the days are built here, and the
                    // payslip's paid days, deduction days and paid hours start again from zero.
                    // ListaPresenzeCedolino is empty at this point.
                    if (trovati == false)
                    {
                        DateTime datacorrente;
                        CedolinoCorrente.GiorniRetribuiti = 0; CedolinoCorrente.GiorniDetrazioni = 0; CedolinoCorrente.OreRetribuite = 0; CedolinoCorrente.swBloccaRatei = false;
                    foreach (var extradate in dipendentecorrente.RapportiPelreLixxtraDate.OrderBy(z => z.DataInizio))
                    {
                        var giorno = extradate.DataInizio.Day;
                        // Days run by day-of-month from the start day to the end day, and each
                        // date is built in the start date's year and month.
                        while (giorno <= extradate.DataFine.Day)
                        {
                             datacorrente = new DateTime(extradate.DataInizio.Year, extradate.DataInizio.Month, giorno);
                            var presen = ListaPresenzeCedolino.FirstOrDefault(z => z.Data == datacorrente);
                            // Only missing days are built. A day already added by an earlier
                            // overlapping range is not added or counted twice.
                            if(presen == null)
                            {
                                presen = new Presenze.Model.Presenze();
                                presen.IdRapportiLavoro = DipendenteCorrente.IdRapportoLavoro;
                                // Each built day carries the extra code in bridator first slot and two
                                // empty code slots after it.
                                presen.TipoPresenze = 2;
                                presen.Data = datacorrente;
                                presen.Giorno = Libreria.InfoGlobali.GiornoSettimana(presen.Data, true)?.ToString() + presen.Data.Day.ToString("00");
                                presen.PresenzeGestioneCodici = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.PresenzeGestioneCodici>();
                                presen.PresenzeGestioneCodici.Add(new Presenze.Model.PresenzeGestioneCodici { CodiciPresenze = PresenzeVVM.ListaPresenzecodici, CodicePresenza = PresenzeVVM.ListaPresenzecodici.FirstOrDefault(z => z.Id == idcodiceextra) });
                                    presen.PresenzeGestioneCodici.Add(new Presenze.Model.PresenzeGestioneCodici());
                                    presen.PresenzeGestioneCodici.Add(new Presenze.Model.PresenzeGestioneCodici());
                                    // Each built day adds one sixth of the effective weekly hours,
                                    // rounded to two decimals. For example, 40 weekly hours add
                                    // 6.67 per day, so three days add 20.01.
                                    CedolinoCorrente.OreRetribuite +=  Math.Round( DipendenteCorrente.OreSettimanaliEffettive / 6,2);
                                    CedolinoCorrente.GiorniRetribuiti +=  giorni;
                                    CedolinoCorrente.GiorniDetrazioni += 1;
                                    // Marks the times as changed, the same flag ModificaTempi
                                    // checks before copying hours and days into the buffer.
                                    CedolinoCorrente.swTempiModificati = true;

                                    ListaPresenzeCedolino.Add(presen);
                                }
                                giorno ++;
                        }
                    }
                        // Both lists now refer to the same collection, so the totals below count
                        // exactly the built days.
                        ListaPresenzeMese = ListaPresenzeCedolino;
                    }
                }
                // Totals come from ListaPresenzeMese, while the grid shows ListaPresenzeCedolino.
                // Outside the extra-date branch these can differ, because the month list is not
                // filtered by payslip.
                PresenzeVVM.ListaTotali = PresenzeVVM.CalcolaTotali(ListaPresenzeMese);
                PresenzeVVM.ListaPresenze = ListaPresenzeCedolino;
                // A new Dipendenti replaces the one created at the start. Only the period,
                // attendance type, relationship id and hiring and dismissal dates are copied into
                // it.
                PresenzeVVM.DipendenteCorrente = new Presenze.Model.Dipendenti();
                PresenzeVVM.DipendenteCorrente.DataInizio = DipendenteCorrente.datainizio;
                PresenzeVVM.DipendenteCorrente.DataFine = DipendenteCorrente.datafine;

                PresenzeVVM.DipendenteCorrente.TipoPresenze = DipendenteCorrente.TipoPresenze;
                PresenzeVVM.DipendenteCorrente.IdRapporto = DipendenteCorrente.IdRapportoLavoro;
                PresenzeVVM.DipendenteCorrente.DataAssunzione = DipendenteCorrente.DataAssunzione;
                PresenzeVVM.DipendenteCorrente.DataLicenziamento = DipendenteCorrente.DataLicenziamento;
                PresenzeVVM.AnnoCorrente = anno;
                PresenzeVVM.MeseCorrente = mese;
                // Called again after DipendenteCorrente has been replaced, so the weekly schedule
                // is also added once the new instance exists.
                CaricaPresenzeVVMDipendentiOreGiorno();
            }

        /// <summary>
        /// Sends PresenzeVVM the weekly schedule of the current employment variant: hours for each
        /// weekday, rest day, part-time hours and weekly hours. The weekly hours come from the
        /// employee, not the variant.
        /// </summary>
        private void CaricaPresenzeVVMDipendentiOreGiorno()
        {
            PresenzeVVM.AddDipendentiOreGiorno(new Presenze.Model.DipendentiOreGiorno() { TipoOrarioSettimanale = DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale, OreDomenica = DipendenteCorrente.Rapportolavorovarianti.OreDomenica, OreLunedi = DipendenteCorrente.Rapportolavorovarianti.OreLunedi, OreMartedi = DipendenteCorrente.Rapportolavorovarianti.OreMartedi, 
                OreMercoledi = DipendenteCorrente.Rapportolavorovarianti.OreMercoledi, OreGiovedi = DipendenteCorrente.Rapportolavorovarianti.OreGiovedi, OreVenerdi = DipendenteCorrente.Rapportolavorovarianti.OreVenerdi, 
                OreSabato = DipendenteCorrente.Rapportolavorovarianti.OreSabato, GiornoRiposo = DipendenteCorrente.Rapportolavorovarianti.GiornoRiposo, OrePartTime = DipendenteCorrente.Rapportolavorovarianti.OrePartTime,
                OreSettimanali = DipendenteCorrente.OreSettimanali });
        }

        /// <summary>
        /// Loads attendance for the employee book by payslip id alone. It keeps records with a null
        /// or matching payslip id, with no date filter, and does not update PresenzeVVM.
        /// </summary>
        public void CaricaPresenzeLUL()
        {
            ListaPresenzeMese = PresenzeProvider.GetCaricaPresenzeLUL(CedolinoCorrente.Id);

            ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>(ListaPresenzeMese.Where(x => (x.IdCedolini ?? CedolinoCorrente.Id) == CedolinoCorrente.Id));
        }
        /// <summary>
        /// Saves the payslip attendance, reloads it, and, when the last child of the calculation
        /// frame is the attendance control, refills bridator grid.
        /// </summary>
        private void AggiornaPresenzeCedolino()
        {
            if (!DipendenteCorrente.swPresenze) return;
            PresenzeVVM.AggiornaPresenzeCedolino(CedolinoCorrente.Id);
            CaricaPresenze();
            if (FrameCalcolo != null && TipoElaborazione == "N")
            {
                // Only the last child of the frame is checked. If that child is not the attendance
                // control, the grid is left as it is.
                UCCalcoloCedoliniPresenze Uc = FrameCalcolo.Children[FrameCalcolo.Children.Count - 1] as UCCalcoloCedoliniPresenze;
                if (Uc == null) return;
                // A new management control built on the same PresenzeVVM fills the existing
                // control's grid with the reloaded days.
                Presenze.UCPresenzeGestione UcP = new Presenze.UCPresenzeGestione(PresenzeVVM);
                UcP.CaricaGiorni(Uc.griglia);
            }
        }

        private void CancellaPresenzeCedolino()
        {
            // The dialog's default answer is No, so nothing is deleted unless the user confirms.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Warning, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
            // The provider flag is true only for the deletion and the reload that follows, and it
            // is reset afterwards.
            PresenzeProvider.swGestioneFoglioCancellaPresenzeCedolino = true;
            PresenzeVVM.CancellaPresenzeCedolino(CedolinoCorrente.Id); ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<Presenze.Model.Presenze>(); RichiamoPresenze();
            PresenzeProvider.swGestioneFoglioCancellaPresenzeCedolino = false;
        }
        /// <summary>
        /// Recalculates times, lets the user edit them in a modal window, and copies paid hours and
        /// paid days into the employee buffer only when the window set swTempiModificati.
        /// </summary>
        private void ModificaTempi()
        {
            CalcolaTempi();
            WPFModificaTempi Wind = new WPFModificaTempi(this);
            Wind.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterOwner;
            Wind.ShowDialog();
            if (CedolinoCorrente.swTempiModificati == true)
            {
                DipendenteCorrente.Buffer[41] = CedolinoCorrente.OreRetribuite.Value;
                DipendenteCorrente.Buffer[42] = CedolinoCorrente.GiorniRetribuiti.Value;
            }
        }
        
        /// <summary>
        /// Delegates rest-day handling to PresenzeVVM.
        /// </summary>
        private void RiposiPresenze()
        {
            PresenzeVVM.GestioneRisposi();
        }
        #endregion

        #region VociCorpo
        /// <summary>
        /// Creates the save and delete commands for body lines. Their can-execute checks are
        /// swAggiornaVocicorpo and swCancellaVocicorpo.
        /// </summary>
        internal void AbilitaCommandVocicorpo()
        {
            AggiornaVocicorpoCommand = new Controlli.Command.DelegateCommand(o => AggiornaVocicorpo(), o => swAggiornaVocicorpo());
            CancellaVocicorpoCommand = new Controlli.Command.DelegateCommand(o => CancellaVocicorpo(), o => swCancellaVocicorpo());
        }

        /// <summary>
        /// Disposes whichever of the two commands exist. They are created again only by
        /// AbilitaCommandVocicorpo.
        /// </summary>
        internal void DisabilitaCommandVocicorpo()
        {
            if (AggiornaVocicorpoCommand != null) AggiornaVocicorpoCommand.Dispose();
            if (CancellaVocicorpoCommand != null) CancellaVocicorpoCommand.Dispose();
        }
        /// <summary>
        /// A line can be saved unless it is missing or is entirely blank: no description, base,
        /// multiplier or product.
        /// </summary>
        public bool swAggiornaVocicorpo()
        {
            if (VocecorpoCorrente == null) return false;
            bool swCorretto = true;
            if (string.IsNullOrEmpty(VocecorpoCorrente.Descrizione) && VocecorpoCorrente.DatoBase == null && VocecorpoCorrente.Moltiplicatore == null && VocecorpoCorrente.Prodotto == null) swCorretto = false;
            return swCorretto;
        }
        /// <summary>
        /// Stores the line being edited. A line with a pay item is calculated and followed by a
        /// fresh pay-item line. A line without one is treated as a comment and followed by a new
        /// comment line. With no item and no description, editing ends and nothing is stored.
        /// </summary>
        public void AggiornaVocicorpo()
        {


            if (VocecorpoCorrente == null) return;
            if (VocecorpoCorrente.Voce == null && string.IsNullOrEmpty(VocecorpoCorrente.Descrizione))
            {
                DisabilitaCampiVocecorpo();
                return;
            }
            // Captured here because DisabilitaCampiVocecorpo clears VocecorpoCorrente before the
            // choice is made at the end.
            bool aggiungicommento = true;
            if (VocecorpoCorrente.Voce != null)
            {
                CalcolaVoce(VocecorpoCorrente);
                aggiungicommento = false;
            }

            int nuovoordine = 1;
            if (NuovaVocecorpo)
            {
                // Worked case: with stored orders 1, 2 and 5, a new line gets 6. With no stored
                // lines, it gets 1.
                nuovoordine = 1;
                if (ListaVocicorpoManuali.Count != 0)
                {
                    // A new line takes the last line's order + 1. The list is kept sorted by
                    // order, so this is the highest. An edited line keeps bridator order and replaces
                    // the line with that order.
                    nuovoordine = (int)ListaVocicorpoManuali.Last().Ordine + 1;
                }
                VocecorpoCorrente.Ordine = nuovoordine;
            }
            else
            {
                // An edited line is removed here and added again below under the same order, so it
                // is not duplicated.
                var vocedaeliminare = ListaVocicorpoManuali.FirstOrDefault(x => x.Ordine == VocecorpoCorrente.Ordine); if (vocedaeliminare != null) ListaVocicorpoManuali.Remove(vocedaeliminare);
            }

            // For an item of type N, a nonzero base is replaced by the result of
            // CalcolaLordodaNetto.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(VocecorpoCorrente.DatoBase) && VocecorpoCorrente.Voce.Tipo == "N") VocecorpoCorrente.DatoBase = CalcolaLordodaNetto(VocecorpoCorrente);
            // Items with TipoImponibilprineVane equal to 6 open WPFPreavviso as a modal window
            // before the line is stored.
            if (VocecorpoCorrente.Voce != null)
                if (VocecorpoCorrente.Voce.TipoImponibilprineVane == 6)
                {
                    WPFPreavviso Wind = new WPFPreavviso(this);
                    Wind.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterOwner;
                    Wind.ShowDialog();

                }

            // Fringe-benefit items open the reference-month window when their percentage is
            // negative, or when it is positive and the product is negative.
            if (VocecorpoCorrente.Voce != null) if (VocecorpoCorrente.Voce.swFringeBenefits == true)
                    if (VocecorpoCorrente.Voce.PercentualeImponibilprineVane < 0 || (VocecorpoCorrente.Voce.PercentualeImponibilprineVane > 0 && VocecorpoCorrente.Prodotto < 0))
                {
                    WPFMeseRiferimento Wind = new WPFMeseRiferimento(this);
                    Wind.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterOwner;
                    Wind.ShowDialog();

                }

            // The object returned by Clone is stored, not VocecorpoCorrente itself. The collection
            // is then rebuilt sorted by order, so the next new line can read the highest order
            // from its last element.
            ListaVocicorpoManuali.Add(VocecorpoCorrente.Clone() as CalcoloCedolini.Model.Cedolinicorpo);
            ListaVocicorpoManuali = new System.Collections.ObjectModel.ObservableCollection<CalcoloCedolini.Model.Cedolinicorpo>(ListaVocicorpoManuali.OrderBy(o => o.Ordine));
            // Counters are updated only for items with a multiplier type.
            if (VocecorpoCorrente.Voce != null) if (!Libreria.FunzioniNumeriche.IsNullOrZero(VocecorpoCorrente.Voce.TipoMoltiplicatore)) AggiornaContatori();

            OnPropertyChanged("ListaVocicorpomanuali");
            DisabilitaCampiVocecorpo();
            if (aggiungicommento) AggiungiCommento(); else AggiungiVocecorpo();
        }


        public bool swCancellaVocicorpo()
        {
            bool swcorretto = true;
            if (VocecorpoCorrente == null) swcorretto = false;
            return swcorretto;
          
        }
        /// <summary>
        /// Removes the stored line with the edited line's order, then updates counters and ends
        /// editing. It relies on the command's can-execute check, which stops it from running when
        /// there is no current line.
        /// </summary>
        public void CancellaVocicorpo()
        {
            CalcoloCedolini.Model.Cedolinicorpo vocedaeliminare = ListaVocicorpoManuali.FirstOrDefault(x => x.Ordine == VocecorpoCorrente.Ordine); 
            if (vocedaeliminare != null) ListaVocicorpoManuali.Remove(vocedaeliminare);
            AggiornaContatori();
            DisabilitaCampiVocecorpo();
            
        }
        /// <summary>
        /// Starts a new comment line of type M. The item code is locked and only the description is
        /// enabled.
        /// </summary>
        internal void AggiungiCommento()
        {
            NuovaVocecorpo = true;
            VocecorpoCorrente = new CalcoloCedolini.Model.Cedolinicorpo();
            VocecorpoCorrente.Tipo = "M";
            CodiceVocecorpoModificabile = false;
            AbilitaCampiVocecorpo(null);
        }

        /// <summary>
        /// Unlocks the fields suited to the item type and hooks AbbandonaVocecorpo to their
        /// LostFocus. With no item, only the description is editable. Each hook uses +=, so calling
        /// this twice without DisabilitaCampiVocecorpo in between leaves a handler attached after
        /// the single removal.
        /// </summary>
        internal void AbilitaCampiVocecorpo(CalcoloCedolini.Model.Vocipaga voce)
        {
            DescrizioneMoltiplicatoreVocecorpo = string.Empty;
          
            if (voce == null)
            {
                DescrizioneVocecorpoModificabile = true;
                UCccva.txtDescrizione.Focus();
                UCccva.txtDescrizione.LostFocus += AbbandonaVocecorpo;
                return;
            }
            CodiceVocecorpoModificabile = true;
            DescrizioneVocecorpoModificabile = false;
            switch (voce.Tipo)
            {
                case "H":
                    // For hourly, daily and monthly items, the multiplier can be typed only when
                    // the item defines no multiplier calculations. The label is set either way.
                    if (voce.CalcoliMoltiplicatore.Count == 0)
                    {
                        MoltiplicatoreVocecorpoModificabile = true;
                        UCccva.txtMoltiplicatore.LostFocus += AbbandonaVocecorpo;

                    }

                    DescrizioneMoltiplicatoreVocecorpo = "(Ore)";
                    break;

                case "G":
                    if (voce.CalcoliMoltiplicatore.Count == 0)
                    {
                        MoltiplicatoreVocecorpoModificabile = true;
                        UCccva.txtMoltiplicatore.LostFocus += AbbandonaVocecorpo;

                    }

                    DescrizioneMoltiplicatoreVocecorpo = "(Giorni)";
                    break;
                case "M":
                    if (voce.CalcoliMoltiplicatore.Count == 0)
                    {
                        MoltiplicatoreVocecorpoModificabile = true;
                        UCccva.txtMoltiplicatore.LostFocus += AbbandonaVocecorpo;

                    }
                    DescrizioneMoltiplicatoreVocecorpo = "(Mesi o dodicesimi)";
                    break;
                case "I":
                case "N":
                    if (voce.CalcoliDatoBase.Count == 0)
                    {
                        DatoBaseVocecorpoModificabile = true;
                        UCccva.txtDatoBase.LostFocus += AbbandonaVocecorpo;

                    }
                    break;
                // Type D unlocks base and multiplier, but only the multiplier field triggers the
                // save on losing focus. Types not listed here get no extra editable field.
                case "D":
                    DatoBaseVocecorpoModificabile = true;
                    MoltiplicatoreVocecorpoModificabile = true;
                    UCccva.txtMoltiplicatore.LostFocus += AbbandonaVocecorpo;
                    break;
            }

           
        }

        /// <summary>
        /// Runs when a hooked field loses focus. If focus moved to a list row or to a button of
        /// type Controlli.Button, the line is saved. The check compares the element's runtime type
        /// full name, so subclasses do not match.
        /// </summary>
        void AbbandonaVocecorpo(object sender, System.Windows.RoutedEventArgs e)
        {
            System.Windows.UIElement gotText = System.Windows.Input.Keyboard.FocusedElement as System.Windows.UIElement;
            if (gotText.GetType().ToString() == "System.Windows.Controls.ListViewItem" || gotText.GetType().ToString() == "Controlli.Button") AggiornaVocicorpo();
            else gotText.Focus();
        }

        /// <summary>
        /// Ends editing: removes the three LostFocus handlers, then resets every editability flag
        /// and the multiplier label.
        /// </summary>
        internal void DisabilitaCampiVocecorpo()
        {
            UCccva.txtDescrizione.LostFocus -= AbbandonaVocecorpo;
            UCccva.txtDatoBase.LostFocus -= AbbandonaVocecorpo;
            
            UCccva.txtMoltiplicatore.LostFocus -= AbbandonaVocecorpo;




            // The item is cleared on the edited object before the reference is dropped.
            if (VocecorpoCorrente != null) VocecorpoCorrente.Voce = null;
            VocecorpoCorrente = null;
            CodiceVocecorpoModificabile = false;
            CodiceVocecorpoModificabile = false;
            DescrizioneVocecorpoModificabile = false;
            DatoBaseVocecorpoModificabile= false;
            MoltiplicatoreVocecorpoModificabile = false;
            ProdottoVocecorpoModificabile = false;
            DescrizioneMoltiplicatoreVocecorpo = string.Empty;
            
        }





        #endregion



    }
}

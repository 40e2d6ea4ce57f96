using System;
using System.Linq;
using System.Linq.Expressions;
using CalcoloCedolini.VVModel;
using System.ComponentModel;
using CalcoloCedolini.Model;
using System.Collections.ObjectModel;
using System.Windows;
using Presenze.VVModel;
using Libreria;
using LibreriaPaghe.CalcolaMinimi.Model;
using Presenze.Model;
using static System.Windows.MessageBox;
using GestioneAnagrafica.Model;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        public void CalcolaVociCollegate()
        {
            // The flag set by the attendance panel suppresses one recalculation and is cleared at
            // once, so the next call runs normally.
            if (DipendenteCorrente.swPannelloPresenze)
            {
                DipendenteCorrente.swPannelloPresenze = false;
                return;
            }

            if (CedolinitipiCorrente.Tipo == "O") // solo sui cedolini ordinari
            {
                // calcola giorni, ore ordinari, straordinari e assenze (ore o giorni)
                CalcolaTempi();

                // Seasonal farm workers on ordinary payslips follow their own routine once times
                // are computed, and never reach the generic loop.
                if (DipendenteCorrente.swAgricoloOTD)
                {
                    // gestisce voci agricole
                    CalcolaVociCollegateAgricoli();
                    return;
                    
                }
            }

            // The list may be null on this path, unlike in the farm routine, which clears it
            // unguarded.
            if (ListaVocicorpoCollegate != null) ListaVocicorpoCollegate.Clear();
            AggiornaContatori();
            
            if (DipendenteCorrente.Struttura == null) return;

            ListaVociScartate = new ObservableCollection<Cedolinicorpo>();
            foreach (Vocipagaselezionivoci item in DipendenteCorrente.Struttura)
            {

                Vocipaga voce = DipendenteCorrente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == item.IdVoce);
                // Types with multiplier type 7 are offered the pro-rated amount only while no
                // earlier payslip of the year carries a thirteenth-month amount, so it is never
                // proposed twice.
                if (voce.TipoMoltiplicatore == 7 && StoricoCedolini.Sum(x => x.TredicesimaMese) ==0)
                {
                    // The current payslip joins the history so that bridator own part-time percentage
                    // counts as one month in the grouping.
                    ObservableCollection<Cedolini> CedoliniStorici = new ObservableCollection<Cedolini>(StoricoCedolini) { CedolinoCorrente };

                    // Only payslips with a non-zero month coefficient count, grouped by part-time
                    // percentage; more than one group means the percentage changed during the
                    // year.
                    var ptVariabili = from Tstor in CedoliniStorici
                                      where Tstor.CoefficienteMensilita != null && Tstor.CoefficienteMensilita != 0
                                      group Tstor by Tstor.PercentualePartTime into grp
                                      select new { Percentuale = grp.Key, Quanti = grp.Count() };
                    if (ptVariabili.Count() > 1)
                    {
                        if (Show("ATTENZIONE! Dipendente con percentuali part-time diverse nell'anno! Vuoi il calcolo rapportato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                        {
                            decimal ImportoPT = 0;
                            // Each percentage is weighted by bridator number of months. With 6 months
                            // at 50 and 6 at 100 this gives 50*6/100 + 100*6/100 = 9.
                            decimal sommatore = ptVariabili.Sum(x => x.Percentuale.Value * x.Quanti / 100);
                            // The monthly pay is brought back to full time using the current
                            // percentage and divided by 12. With 1000 at 50%: 1000*100/50/12 =
                            // 166.67, and 166.67*9 rounds to 1500.00.
                            ImportoPT = DipendenteCorrente.Minimi.RetribuzioneMensile * 100 / CedolinoCorrente.PercentualePartTime.Value / 12;
                            ImportoPT= FunzioniNumeriche.Arrotonda(ImportoPT * sommatore,2);
                            AggiungiVocecorpoCollegataTredicesima(voce, ImportoPT);
                            AggiornaContatori();
                            // The pro-rated amount replaces every other link for this item, so the
                            // rest of the loop is skipped.
                            continue;
                        }
                    }
                }

                // ok stays null when no link applies, and only then is the item discarded. It is
                // false when the item was added, and true when a link existed but had no data,
                // which keeps the item out of the discarded list.
                bool? ok = null;
                // colleg. presenze per voce
                if (CedolinitipiCorrente.Tipo == "O") // solo sui cedolini ordinari
                {
                    if (voce.CollegamentoPresenze != null)
                    {
                        ok = false;
                        PresenzeTotali itm = PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == voce.CollegamentoPresenze);
                        if (itm != null)
                            AggiungiVocecorpoCollegata(voce, itm);
                        else ok = true;

                    }
                    else
                        if (item == DipendenteCorrente.Struttura[0])
                        {
                            ok = false;
                            PresenzeTotali itm = PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == 0);
                            if (voce.Tipo == "M" || (itm != null && itm.Valore != 0))
                                AggiungiVocecorpoCollegata(voce, itm);
                            else ok = true;
                        }
                }
                // colleg.elemento retributivo
                if (voce.CollegamentoElemento != null)
                {
                    ok = false;
                    ElementiRetributivi itel = DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(x => x.Id == voce.CollegamentoElemento);
                    if (itel != null)
                        AggiungiVocecorpoCollegata(voce, itel);
                    else ok = true;
                }
                // This rule applies only to one employer's tax code and only on ordinary payslips.
                // Codes 91 and 92 load from the employee's stored refund amounts.
                if (AziendaCorrente.CodiceFiscale == "03564501215" && (CedolinitipiCorrente.Tipo == "O") && voce.TipoVoceAutomatica == null &&(voce.Codice == 91 || voce.Codice == 92))
                {
                    // km = 91, rimborso spese = 92, vengono caricati da database solo in caso di corretto
                    ok = false;
                    if (voce.Codice == 91 && DipendenteCorrente.RimborsoKm != 0)
                        AggiungiVocecorpoCollegata(voce, null, DipendenteCorrente.RimborsoKm);
                    else ok = true;
                    if (voce.Codice == 92 && DipendenteCorrente.RimborsoSpese != 0)
                        AggiungiVocecorpoCollegata(voce, DipendenteCorrente.RimborsoSpese, null);
                    else ok = true;
                }
                // voce calcolata

                if (CedolinitipiCorrente.MeseCompetenza >= 201210)   // da keymese in poi
                {
                        bool flagescluso = false;
                    if (CedolinoCorrente.ListaVociEscluse != null)
                        if (CedolinoCorrente.ListaVociEscluse.FirstOrDefault(z => z.IdVoce == voce.Id) != null)
                            flagescluso = true;

                    if (ok == null && !flagescluso)
                    {
                        decimal? imp = CalcolaCalcoliVoce(voce.CalcoliMoltiplicatore);
                        if (!(imp.IsNullOrZero()))
                        {
                            AggiungiVocecorpoCollegata(voce, null, null, true);
                            ok = false;
                        }
                    }
                }

                // ore giornaliere rapportate per voce
                if (!(voce.CollegamentoOreGiornaliere.IsNullOrZero()))
                {
                    ok = false;
                    decimal quantipres = 0;
                    // The count is the number of attendance days whose value reaches the item's
                    // daily-hours threshold.
                    foreach (Presenze.Model.Presenze pr in ListaPresenzeCedolino)
                    {
                        if (pr.Valore >= voce.CollegamentoOreGiornaliere) quantipres++;
                    }
                    if (quantipres != 0)
                        AggiungiVocecorpoCollegata(voce, quantipres);
                    else ok = true;
                }
                if (ok == null)
                {
                    ListaVociScartate.Add(new Cedolinicorpo 
                    {
                        Voce = voce, 
                        IdVoce = voce.Id
                    });
                }

                // Counters are refreshed after every item that has a multiplier type, so later
                // formulas see the amounts added before them.
                if (!voce.TipoMoltiplicatore.IsNullOrZero())
                {
                    AggiornaContatori();
                }
            }
            // Batch processing ("S") never shows dialogs.
            if (TipoElaborazione == "S") return;
            // The prompt appears only for a payslip not yet saved, and only once, because
            // swScartate is set before asking.
            if (CedolinoCorrente.Id == 0 && ListaVociScartate.Count != 0 && !CedolinoCorrente.swScartate)
            {
                // voci di struttura presenti in anagrafica paga, ma non collegate a presenze o elementi retributivi
                CedolinoCorrente.swScartate = true;
                if (Show("Vuoi la selezione delle voci non collegate presenti nella struttura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                GestioneVociScartate();
            }
        }


        private void GestioneVociScartate()
        {
            var WPFVS = new WPFCalcoloCedoliniVociScartate(this);
            WPFVS.ShowDialog();
        }

        public void CalcolaVociCollegateAgricoli()
        {
            if (CedolinitipiCorrente.Tipo != "O" ) return;
            if (CedolinoCorrente.swTempiModificati != true)
                CedolinoCorrente.GiorniDetrazioni = (int)Math.Round((decimal)CedolinoCorrente.GiorniLavorati * 0.12m, 0);
            DipendenteCorrente.Buffer[37] = (decimal)CedolinoCorrente.GiorniLavorati;
            // If no paid days were entered, worked days are used, before the value is copied into
            // the buffer.
            if (CedolinoCorrente.GiorniRetribuiti.IsNullOrZero()) CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
            // Buffer 42 keeps the paid days as entered. The next line then forces paid days to
            // equal worked days.
            DipendenteCorrente.Buffer[42] = (decimal)CedolinoCorrente.GiorniRetribuiti;
            CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
            // Buffer 109 holds paid days from the history plus the current month.
            DipendenteCorrente.Buffer[109] = DatoStorico(StoricoCedolini, "GiorniRetribuiti");
            if (!CedolinoCorrente.GiorniRetribuiti.IsNullOrZero())
                DipendenteCorrente.Buffer[109] += (decimal)CedolinoCorrente.GiorniRetribuiti;


            ListaVocicorpoCollegate.Clear();
            ListaVociScartate = new ObservableCollection<Cedolinicorpo>();
            foreach (Vocipagaselezionivoci item in DipendenteCorrente.Struttura)
            {

                Vocipaga voce = DipendenteCorrente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == item.IdVoce);
                bool? ok = null;
                // The default row uses worked days as multiplier, or worked hours for type "H"
                // items when those are set.
                Cedolinicorpo cedolinicorpo = new()
                {
                    Tipo = "C",
                    IdVoce = voce.Id,
                    Voce = voce,
                    Moltiplicatore = CedolinoCorrente.GiorniLavorati
                };
                if (voce.Tipo == "H" && !CedolinoCorrente.OreLavorate.IsNullOrZero()) cedolinicorpo.Moltiplicatore = CedolinoCorrente.OreLavorate;
                CalcolaVoce(cedolinicorpo);



                // colleg. presenze per voce
                if (voce.CollegamentoPresenze != null)
                {
                    // Here a missing attendance total still marks the item as handled, so it is
                    // never discarded.
                    ok = false;
                    if (this.PresenzeVVM.ListaTotali != null)
                    {
                        PresenzeTotali itpre = this.PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == voce.CollegamentoPresenze);
                        if (itpre != null)
                            AggiungiVocecorpoCollegata(voce, itpre);
                    }

                }
                else
                    if (item == DipendenteCorrente.Struttura[0])
                    {
                        // The first structure item without an attendance link always gets the
                        // precomputed row, even with a zero multiplier.
                        ok = false;
                        ListaVocicorpoCollegate.Add(cedolinicorpo);
                    }
                // voce calcolata
                bool flagescluso = false;
                if (CedolinoCorrente.ListaVociEscluse != null)
                    if (CedolinoCorrente.ListaVociEscluse.FirstOrDefault(z => z.IdVoce == voce.Id) != null)
                        flagescluso = true;

                if (ok == null && !flagescluso)
                {
                    decimal? imp = this.CalcolaCalcoliVoce(voce.CalcoliMoltiplicatore);
                    if (!(imp.IsNullOrZero()))
                    {
                        AggiungiVocecorpoCollegata(voce, null, null, true);
                        ok = false;

                    }
                }
                if (ok == null)
                    ListaVociScartate.Add(new Cedolinicorpo { Voce = voce, IdVoce = voce.Id });
            }
            if (CedolinoCorrente.Id == 0 && ListaVociScartate.Count != 0 && !CedolinoCorrente.swScartate)
            {
                // voci di struttura presenti in anagrafica paga, ma non collegate a presenze o elementi retributivi
                CedolinoCorrente.swScartate = true;
                if (Show("Vuoi la selezione delle voci non collegate presenti nella struttura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                GestioneVociScartate();
            }
        }


    }
}

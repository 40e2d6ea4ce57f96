using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Formule;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using LibreriaPaghe.CalcolaMinimi;
using LibreriaPaghe.CalcolaMinimi.Model;
using Presenze.DataAccess;
using Presenze.Model;
using Presenze.VVModel;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using LibreriaPaghe.Param;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
    {
        private decimal ImportoMassimaleCig()
        {
            // Only ordinary payslips for activities without a special pay type get a ceiling. A
            // result of 0 means no ceiling applies. The zero-hours check also prevents division by
            // zero below.
            if (CedolinitipiCorrente.Tipo != "O") // ordinario
                return 0;
            if (!String.IsNullOrEmpty(AttivitaCorrente.TipoPaghe))
                return 0;
            if (DipendenteCorrente.OreRetribuibiliMese == 0)
                return 0;

            // Monthly ceilings are turned into hourly ones by dividing by the employee's payable
            // monthly hours and rounding to two decimals. For example, 1300 / 173 gives 7.51.
            decimal MassimaleCig1 = Math.Round(DatiVigenti.MassimaleCig1 / DipendenteCorrente.OreRetribuibiliMese, 2);
            decimal MassimaleCig2 = Math.Round(DatiVigenti.MassimaleCig2 / DipendenteCorrente.OreRetribuibiliMese, 2);
            decimal LimiteMassimaleCig2 = Math.Round(DatiVigenti.LimiteMassimaleCig2 / DipendenteCorrente.OreRetribuibiliMese, 2);
            decimal RetribuzioneOraria = 0;
            // For part-time work the ceilings are recomputed from the source values, not from the
            // rounded hourly ones above, so the rounding is applied only once.
            if (DipendenteCorrente.PercentualePartTime != 100)
            {
                MassimaleCig1 = Math.Round((DatiVigenti.MassimaleCig1 * DipendenteCorrente.PercentualePartTime / 100) / DipendenteCorrente.OreRetribuibiliMese, 2);
                MassimaleCig2 = Math.Round((DatiVigenti.MassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100) / DipendenteCorrente.OreRetribuibiliMese, 2);
                LimiteMassimaleCig2 = Math.Round((DatiVigenti.LimiteMassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100) / DipendenteCorrente.OreRetribuibiliMese, 2);
            }
            // controllo se è edilizia o IL
            if (DipendenteCorrente.Contratto.swEdilizia || DipendenteCorrente.Contratto.Settore.Tipo == "IE" || DipendenteCorrente.Contratto.Settore.Tipo == "IL")
            {
                // Construction and the IE/IL sectors raise both ceilings by a fifth (× 12 / 10).
                // For example, 7.51 becomes 9.01. The limit that picks the band is left unchanged.
                MassimaleCig1 = Math.Round(MassimaleCig1 * 12 / 10, 2);
                MassimaleCig2 = Math.Round(MassimaleCig2 * 12 / 10, 2);
            }

            int tipomassimale = 1; // 1 = operaio  2 = impiegato

            // controllo livello
            RetribuzioneOraria = DipendenteCorrente.Minimi.RetribuzioneOraria;
            // Construction manual workers with a building fund are placed in a band by an adjusted
            // hourly wage compared with the hourly limit. Everyone else is compared on a monthly
            // basis below.
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
            {
                // controllo gli operai
                RetribuzioneOraria = Math.Round(RetribuzioneOraria * (decimal)1.2345, 2);
                if (RetribuzioneOraria > LimiteMassimaleCig2) tipomassimale = 2;
            }
            else
            {
                // controllo gli impiegati
                LimiteMassimaleCig2 = DatiVigenti.LimiteMassimaleCig2;
                // This replaces the hourly limit set above with a monthly one. A part-time
                // percentage of 0 keeps the full monthly limit, while 100 gives the same value.
                if (DipendenteCorrente.PercentualePartTime != 0) LimiteMassimaleCig2 = Math.Round(DatiVigenti.LimiteMassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100, 2);
                decimal RetribuzioneMensile = DipendenteCorrente.Minimi.RetribuzioneMensile;
                // The extra annual amount is spread over 12 months.
                if (DipendenteCorrente.Rapportolavorovarianti.RateoAggiuntivo is not null)  RetribuzioneMensile += (decimal)DipendenteCorrente.Rapportolavorovarianti.RateoAggiuntivo / 12;
                // Each month's pay beyond the twelfth adds one more monthly accrual. For example,
                // with 14 monthly payments, 2 × RetribuzioneRateo is added.
                if (DipendenteCorrente.Contratto.NumeroMensilita is not null && DipendenteCorrente.Contratto.NumeroMensilita > 12)
                {
                    RetribuzioneMensile += DipendenteCorrente.Minimi.RetribuzioneRateo * ((decimal)DipendenteCorrente.Contratto.NumeroMensilita - 12);
                }
                if (RetribuzioneMensile > LimiteMassimaleCig2) tipomassimale = 2;
            }
            // The hourly figure is capped only after this scaling, so the band choice above uses
            // the unscaled value while the cap compares the scaled one.
            RetribuzioneOraria = FunzioniNumeriche.Arrotonda(RetribuzioneOraria * (decimal)0.75328, 2);
            if (tipomassimale == 2)
            {
                // The cap is one-sided: a lower wage is returned as it is, and a higher one is
                // clipped to the ceiling of bridator band.
                if (RetribuzioneOraria > MassimaleCig2)
                    RetribuzioneOraria = MassimaleCig2;
            }
            else
            {
                if (RetribuzioneOraria > MassimaleCig1)
                    RetribuzioneOraria = MassimaleCig1;
            }

            return RetribuzioneOraria;
        }

        /// <summary>
        /// Absorbable extra pay is reduced by any level increment for the month, but only while the
        /// payslip is still unsaved (Id 0).
        /// </summary>
        private void ControlloSuperminimoAssorbibile(int? idprovincia)
        {
            if (DipendenteCorrente.Rapportolavorovarianti.IdLivello.IsNullOrZero()) 
                return; // se non ha il livello non può avere il superminimo
            // If no absorbable element exists, ERS is null and ValoreMensile below would throw.
            // The checks that follow only cover termination and hiring dates.
            ElementiRetributivi ERS = DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(x => x.swAssorbibile);
            if (CedolinoCorrente.Id == 0)
            {
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime datada, out DateTime dataa);
                // controllo se data licenziamento è minore del mese da calcolare allora non deve fare il controllo
                if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero())
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento.Value < datada)
                        return;
                // se l'assunzione risulta nel mese
                if (DipendenteCorrente.RapportoLavoro.DataAssunzione >= datada && DipendenteCorrente.RapportoLavoro.DataAssunzione <= dataa)
                    return;
                decimal ValoreMensile = ERS.ValoreMensile;
                decimal Valore = CalcolaMinimi.CalcolaIncrementoLivello(DipendenteCorrente.Rapportolavorovarianti.IdLivello, datada, ERS.Id, DipendenteCorrente.RapportoLavoro.Id, idprovincia);
                if (Valore > 0)
                {
                    // The extra pay never goes below zero: an increment larger than it wipes it
                    // out, and the part that does not fit is not carried anywhere.
                    if (Valore <= ValoreMensile) 
                        ValoreMensile -= Valore;
                    else
                        ValoreMensile = 0;
                    ERS.ValoreMensile = ValoreMensile;
                    int idprec = DipendenteCorrente.IdRapportolavoroVarianti;
                    // Saving may create a new variant record. The cached employee list is
                    // repointed from the old id to the new one so the two stay in step.
                    DipendenteCorrente.IdRapportolavoroVarianti = provider.AggiornaSuperminimo(DipendenteCorrente, datada, ERS);
                    if (idprec != DipendenteCorrente.IdRapportolavoroVarianti && ListaDipendenti != null && ListaDipendenti.Count() != 0)
                        ListaDipendenti.First(x => x.IdRapportolavoroVarianti == idprec).IdRapportolavoroVarianti = DipendenteCorrente.IdRapportolavoroVarianti;
                    if (DipendenteCorrente.Rapportolavorovarianti is not null && DipendenteCorrente.Rapportolavorovarianti.OreSettimanali.IsNullOrZero()) 
                        DipendenteCorrente.Rapportolavorovarianti.OreSettimanali = DipendenteCorrente.Contratto.OreSettimanali;
                    // Minimums are recomputed after the variant changes, so later calculations see
                    // the reduced extra pay.
                    DipendenteCorrente.Minimi = CalcolaMinimi.Calcola(DipendenteCorrente.IdRapportolavoroVarianti, TipoCalcolo.Cedolino, AnnoCorrente, MeseCorrente, idprovincia);
                    CedolinoCorrente.IdRapportoLavoroVarianti = DipendenteCorrente.IdRapportolavoroVarianti;
                }
            }
        }

        /// <summary>
        /// Returns the number of seniority increments applied for the month. A result of 0 covers
        /// every skip case as well as a payslip that is already saved.
        /// </summary>
        private int ControlloScatti()
        {
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
                return 0; // edilizia operai nessuno scatto
            if (DipendenteCorrente.Rapportolavorovarianti.IdLivello.IsNullOrZero())
                return 0; // se non ha il livello non può avere i scatti
            if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa))
                return 0; // non fa gli scatti
            int aggiornati = 0;
            if (CedolinoCorrente.Id == 0)
            {
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime datada, out DateTime dataa);
                // controllo se data licenziamento è minore del mese da calcolare allora non deve fare il controllo
                if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero())
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento.Value < datada)
                        return 0;
                Scatti SC = provider.LeggiScatti(DipendenteCorrente);
                if (SC == null) return 0;
                // controllo se il dipendente ha già il massimo mese di scatti allora esco
                if (!DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati.IsNullOrZero())
                    if (DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati >= SC.MaxScatti) return 0;
                // nel caso d'assunzione se non c'è la prossima maturazione scatto gli formalizzo la prima maturazione scatto
                if (DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto.IsNullOrZero())
                {
                    // With no next-increment date, the first one is set to the hiring date, or to
                    // the increment start date if there is one, plus one interval. It is then
                    // moved to the first day of the following month unless it already falls on the
                    // 1st.
                    DateTime dataprossimo = DipendenteCorrente.DataAssunzione;
                    if (!DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti.IsNullOrZero())
                        dataprossimo = (DateTime)DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti;
                    dataprossimo = dataprossimo.AddMonths((int)SC.IntervalloScatti);
                    if (dataprossimo.Day != 1)
                    {
                        DateTime tempdate = new DateTime(dataprossimo.Year, dataprossimo.Month, 1);
                        // For example, hired 15 March with a 24-month interval: 15 March two years
                        // later becomes 1 April.
                        dataprossimo = tempdate.AddMonths(1);
                    }
                    DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto = dataprossimo;
                }
                // se la decorrenza degli scatti non è valorizzata oppure la decorrenza è minore di my allora procede, se invece la decorrenza è maggiore esce
                if (DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti.IsNullOrZero() || DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti <= datada)
                {
                    DateTime datacontrollo = (DateTime)DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto;
                    // If the next date plus a whole interval still falls before month end, at
                    // least one increment has been skipped. The user is warned and nothing is
                    // applied.
                    datacontrollo = datacontrollo.AddMonths((int)SC.IntervalloScatti);
                    if (datacontrollo < dataa)
                    {
                        MessageBox.Show("Attenzione riscontrata una incongruenza nella maturazione degli scatti del dipendente " + DipendenteCorrente.Anagrafica.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return 0;
                    }
                    // controllo ora se è necessario aggiornare gli scatti
                    if (DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto < dataa && (DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati.IsNullOrZero() || DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati < SC.MaxScatti))
                    {
                        aggiornati = provider.AggiornaScatti(DipendenteCorrente, datada, SC);
                        MessageBox.Show("Scatto aggiornato al dipendente " + DipendenteCorrente.Anagrafica.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                }
            }
            return aggiornati;
        }

        private void CreaPannello()
        {
            // Buttons are rebuilt from scratch. Their order is also the order the views appear in.
            Pannello.Svuota();
            // aggiungo il pannello indicatori
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Indicatori", RichiamoIndicatori, 100);
            if (CedolinitipiCorrente.Tipo == "O") // ordinario
            {
                // Only ordinary payslips get event or attendance views. Type P shows the
                // collaborator view through the events handler, and type D shows attendance only.
                switch (AttivitaCorrente.TipoPaghe)
                {
                    case "P":
                        Pannello.AggiungiBottone("Collaboratori", RichiamoEventi, 100);
                        break;
                    case "D":
                        Pannello.AggiungiBottone("Presenze", RichiamoPresenze, 100);
                        break;
                    default:
                        Pannello.AggiungiBottone("Eventi", RichiamoEventi, 100);
                        Pannello.AggiungiBottone("Presenze", RichiamoPresenze, 100);
                        break;
                }
            }
            Pannello.AggiungiBottone("VociAggiuntive", RichiamoVociAggiuntive, 100);
            Pannello.AggiungiBottone("Calcolo", RichiamoCalcolo, 100);
            Pannello.AggiungiBottone("Contributi", RichiamoContributi, 100);
            Pannello.AggiungiBottone("Tfr", RichiamoTfr, 100);
            Pannello.AggiungiBottone("Commesse", RichiamoCommesse, 100);
        }

        private void RichiamoIndicatori()
        {
            CalcolaContatoriCoefficienti();
            UCCalcoloCedoliniIndicatori UCccind = new UCCalcoloCedoliniIndicatori(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccind);
        }

        private void RichiamoEventi()
        {
            // controllo se azienda collaboratrice
            UIElement UCc = default!;
            if (AttivitaCorrente.TipoPaghe == "P")
                UCc = new UCCalcoloCedoliniCollaboratori(this);
            else
                UCc = new UCCalcoloCedoliniEventi(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCc);
        }

        private void RichiamoPresenze()
        {
            DipendenteCorrente.swPannelloPresenze = true;
            UCCalcoloCedoliniPresenze UCccvo = new UCCalcoloCedoliniPresenze(this);
            // The control is built before attendance is reloaded and linked items are
            // recalculated.
            ControlloPresenzePannello();
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccvo);
        }

        private void RichiamoVociAggiuntive()
        {
            ControlloPresenzePannello();
            AbilitaCommandVocicorpo();
            UCCalcoloCedoliniVociAggiuntive UCccva = new UCCalcoloCedoliniVociAggiuntive(this);
            this.UCccva = UCccva;
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccva);
        }
        private void RichiamoCalcolo()
        {
            ControlloPresenzePannello();
            // If the calculation fails, the user is sent back to the events view instead of seeing
            // a partial result.
            if (!CalcoloCedolino())
            {
                RichiamoEventi();
                return;
            }
            UCCalcoloCedoliniCalcolo UCccc = new UCCalcoloCedoliniCalcolo(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccc);
        }

        private void ControlloPresenzePannello()
        {
            if (AttivitaCorrente.TipoPaghe == "P") // prestazioni occasionali
            {
                PresenzeVVM.ListaTotali = new ObservableCollection<PresenzeTotali>();
                CalcolaVociCollegate();
            }
            else
            {
                if (!DipendenteCorrente.swPresenze)
                {
                    if (CedolinitipiCorrente.Tipo == "A") // acconto
                        CalcolaVociCollegate();
                }
                else
                {
                    if (CedolinitipiCorrente.Tipo == "O") // Ordinario
                    {
                        // controllo che presenze è già stato caricato altrimenti lo carica
                        if (ListaPresenzeCedolino.Count() == 0) CaricaPresenze();
                        CalcolaVociCollegate();
                    }
                    else if (CedolinitipiCorrente.Tipo == "A") // Acconto
                    {
                        // calcolo le voci collegate
                        CalcolaVociCollegate();
                    }
                }
            }
        }
        private void RichiamoContributi()
        {
            UCCalcoloCedoliniContributi UCccco = new UCCalcoloCedoliniContributi(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccco);
        }

        private void RichiamoTfr()
        {
            CaricaProspettoTFR();
            UCCalcoloCedoliniTfr UCccT = new UCCalcoloCedoliniTfr(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccT);
        }

        public ObservableCollection<Cedolinicommesse> GetCedoliniCommesse(int idcedolino)
        {
            return provider.GetCedoliniCommesse(idcedolino);
        }

        public void RichiamoCommesse()
        {
            if (AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.IdCasseEdili != null) != null) 
                Commesse = provider.GetCommesse((int)AttivitaCorrente.ListaEnti.First(x => x.IdCasseEdili != null).IdCasseEdili!, 
                    AziendaCorrente.Id, CedolinoCorrente.Id, CedolinitipiCorrente.MeseCompetenza);
            else 
                Commesse = provider.GetCommesseCoobbligato(AziendaCorrente.Id);
            if (CedolinoCorrente.CedoliniCommesse == null)
                CedolinoCorrente.CedoliniCommesse = new ObservableCollection<Cedolinicommesse>();
            UCCalcoloCedoliniCommesse UCcccc = new UCCalcoloCedoliniCommesse(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCcccc);
        }

        public void RichiamoCedoliniDmag()
        {
            // If a check fails, the previously active button is restored, so the panel does not
            // highlight a view that was never shown.
            string pastcommand = Pannello.BottoneAttivo;
            bool swstop = false;
            // controllo se azienda collaboratrice o prestazione prima devo calcolare le presenze
            if(AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D")
                ControlloPresenzePannello();
            if (!CalcoloCedolino())
            {
                swstop = true;
            }
            // The per-town breakdown needs worked days on the payslip, so a missing or zero value
            // blocks the view.
            if (CedolinoCorrente.GiorniLavorati.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire prima le giornate lavorate.", InfoGlobali.TitoloMessaggio);
                swstop = true;
            }
            if (swstop)
            {
                Pannello.BottoneAttivo = pastcommand;
                return;
            }
            if(ListaComuni == null) ListaComuni = RicercaComuneProvider.ListaComuni;
            CedolinoCorrente.CedoliniDmag = provider.GetCedoliniDmag(CedolinoCorrente.Id);
            // The display code is built as "tax code-Cida" from the matching single-contact
            // entity. The entity is looked up twice, once for each part.
            foreach (Cedolinidmag record in  CedolinoCorrente.CedoliniDmag.Where(z => z.IdAziendeEntiReferenteUnico.HasValue)) 
                record.ReferenteUnico = DipendenteCorrente.EntePrevidenziale.ListaAziendeEntiReferenteUnico.FirstOrDefault(z => z.Id == record.IdAziendeEntiReferenteUnico)!.CodiceFiscale + "-" +
                    DipendenteCorrente.EntePrevidenziale.ListaAziendeEntiReferenteUnico.FirstOrDefault(z => z.Id == record.IdAziendeEntiReferenteUnico)!.Cida.ToString();
            var temp = (new UCCalcoloCedoliniDmag(this));
            CedolinoDmagCorrente = new CalcoloCedolini.Model.Cedolinidmag();
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(temp);
            swCedolinoDmagPartTime = false;
            if(DipendenteCorrente.PercentualePartTime != 100)
                swCedolinoDmagPartTime = true;
        }
        
        internal void SalvaDati()
        {
            // Attendance is checked again and written back before the final calculation, so the
            // saved figures match the current attendance.
            ControlloPresenzePannello(); // ricontrollo le presenze prima di fare i calcoli finali
            if (CedolinitipiCorrente.Tipo == "O")
                AggiornaPresenzeCedolino();
            if (!CalcoloCedolino())
                return;
            if (CedolinoCorrente.CedoliniDmag != null && CedolinoCorrente.CedoliniDmag.Count() > 0)
            {
                // A mismatch between the per-town total and the worked days only produces a
                // warning. Saving still goes ahead.
                if (CedolinoCorrente.CedoliniDmag.Sum(z => z.GiorniLavorati) != CedolinoCorrente.GiorniLavorati)
                    MessageBox.Show("Attenzione c'è una differenza tra le giornate lavorate e il dettaglio per comune.", InfoGlobali.TitoloMessaggio);
            }
            provider.SalvaDati(DipendenteCorrente, CedolinoCorrente, ListaPresenzeCedolino);
            // Listeners are notified only when the processing type is not N. Invoke throws if no
            // handler is attached.
            if (TipoElaborazione != "N")
                CedolinoCalcolatoEvent.Invoke(this, null);
        }
    }
}

using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using CalcoloCedolini.Model;
using Libreria;
using Main;
using LibreriaPaghe;
using StampaInfortuni;
using System.ComponentModel;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Funzioni Comuni
        private Decimal? ConvertiValoreZero(Decimal? valore)
        {
            // Zero becomes null, so the field shows as empty. Null stays null.
            if (valore == 0)
                return null;
            else
                return valore;
        }

        private int? ConvertiValoreZero(int? valore)
        {
            if (valore == 0)
                return null;
            else
                return valore;
        }

        internal void StampaCedolino()
        {
            ListaCedoliniStampa = new ObservableCollection<CedolinoTampone>();
            // Body lines are renumbered from 1 in their current order before the preview is built.
            int i = 1;
            foreach (var v in CedolinoCorrente.Vocicorpo)
            {
                v.Ordine = i; i++;
            }
            PreparaAnteprima(ListaCedoliniStampa, true);
            List<Main.ParametriReport> listaParametri = new List<Main.ParametriReport>();
            Main.ParametriReport licenza = new Main.ParametriReport();
            licenza.Nome = "LicenzaUso";
            licenza.Valore = InfoGlobali.LicenzaUso;
            listaParametri.Add(licenza);
            ElsatixRepo mr = new ElsatixRepo("CalcoloCedolini", ListaCedoliniStampa, "Cedolino.rdlc", listaParametri);
            mr.ShowDialog();
        }

        public void CancellaCedolino()
        {
            // Id 0 means the statement was never saved, so nothing is deleted, but the navigation
            // below still runs.
            if (CedolinoCorrente.Id != 0)
            {
                // A certified statement (certification number set and not 0) needs an extra
                // confirmation on top of the normal one. Both default to No.
                if (CedolinoCorrente.VidimazioneNumero != null && CedolinoCorrente.VidimazioneNumero != 0)
                {
                    MessageBoxResult c = MessageBox.Show("Questo cedolino risulta vidimato. Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                    if (c == MessageBoxResult.No)
                        return;
                }
                MessageBoxResult a = MessageBox.Show("Confermi la cancellazione del cedolino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                if (a == MessageBoxResult.No)
                    return;

                provider.CancellaCedolino(CedolinoCorrente);
            }
            // A sequence code longer than one character means single-statement mode, which exits
            // the page. Otherwise the flow moves on to the next employee.
            if (TipoSequenza.Length > 1)
                EsciPageCalcolo();
            else
                DipendenteSuccessivo();
        }


        private void veditempo(string tipo, ref long time)
        {
            TimeSpan ts = new TimeSpan(DateTime.Now.Ticks - time);
            String elapsedTime = String.Format("{0:00}:{1:00}:{2:00}.{3:00}", ts.Hours, ts.Minutes, ts.Seconds, ts.Milliseconds / 10);
            Console.WriteLine(tipo + elapsedTime);
            // The reference time is reset, so each call reports the time since the previous call.
            time = DateTime.Now.Ticks;
        }

        internal void LasciaCedolino()
        {
            // Only type "O" statements copy their attendance back before saving.
            if (CedolinitipiCorrente.Tipo == "O")
                AggiornaPresenzeCedolino();
            provider.SalvaDati(DipendenteCorrente, CedolinoCorrente, ListaPresenzeCedolino);
            if (TipoSequenza.Length > 1)
                EsciPageCalcolo();
            else
                DipendenteSuccessivo();
        }

        #endregion

        #region DMAG
        public void FocusCedoliniDmag()
        {
            UCCalcoloCedoliniDmag ucc = ((object)FrameCalcolo.Children[(FrameCalcolo.Children.Count - 1)] as UCCalcoloCedoliniDmag);
            ucc.txtGiorni.Focus();
        }

        public void RetribuzioneCedoliniDmag()
        {
            // A retribution already entered is never overwritten. Nothing is computed without a
            // footer.
            if (CedolinoCorrente.Piede != null && CedolinoDmagCorrente.Retribuzione.IsNullOrZero())
            {
                if (!swCedolinoDmagPartTime)
                {
                    // Full time: the statement's social taxable pay is split by days, giving a
                    // per-day amount times the days in this municipality, rounded to whole units.
                    // For example, 2000 over 20 days with 5 days here gives 500.
                    if (!CedolinoDmagCorrente.GiorniLavorati.IsNullOrZero() && !CedolinoCorrente.Piede.ImponibilprineVane.IsNullOrZero())
                        CedolinoDmagCorrente.Retribuzione = Math.Round(CedolinoCorrente.Piede.ImponibilprineVane.Value / CedolinoCorrente.GiorniLavorati.Value * CedolinoDmagCorrente.GiorniLavorati, 0);
                }
                else
                {
                    // Part time: the same split is done by hours instead of days.
                    if (!CedolinoDmagCorrente.OreLavorate.IsNullOrZero() && !CedolinoCorrente.Piede.ImponibilprineVane.IsNullOrZero())
                        CedolinoDmagCorrente.Retribuzione = Math.Round(CedolinoCorrente.Piede.ImponibilprineVane.Value / CedolinoCorrente.OreLavorate.Value * CedolinoDmagCorrente.OreLavorate.Value, 0);
                }

            }
        }

        public void AggiungiCedoliniDmag()
        {
            bool swOk = true;
            if (CedolinoDmagCorrente.GiorniLavorati.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire i giorni lavorati.", InfoGlobali.TitoloMessaggio);
                swOk = false;
            }
            if (String.IsNullOrEmpty(CedolinoDmagCorrente.Comune))
            {
                MessageBox.Show("Attenzione bisogna inserire il comune.", InfoGlobali.TitoloMessaggio);
                swOk = false;
            }
            // Both messages are shown before returning, so the user sees every missing field at
            // once.
            if (!swOk)
            {
                FocusCedoliniDmag();
                return;
            }
            // A clone is stored, so the edit buffer can be reset without changing the saved line.
            Cedolinidmag clone = (CedolinoDmagCorrente.Clone() as Cedolinidmag);
            if (CedolinoCorrente.CedoliniDmag.Count() > 0)
            {
                // An earlier line for the same municipality is removed before the total is
                // checked, so re-entering a municipality replaces it instead of being counted
                // twice. Lines linked to a single-referent entity are kept, however.
                Cedolinidmag c = CedolinoCorrente.CedoliniDmag.FirstOrDefault(z => z.Comune == CedolinoDmagCorrente.Comune);
                if (c != null && !c.IdAziendeEntiReferenteUnico.HasValue)
                    CedolinoCorrente.CedoliniDmag.Remove(c);
            }
            Decimal giornilav = clone.GiorniLavorati;
            if (CedolinoCorrente.CedoliniDmag != null)
                giornilav += CedolinoCorrente.CedoliniDmag.Sum(z => z.GiorniLavorati);
            // The days over all municipalities may not exceed the days worked on the statement. If
            // they would, the new line is not added.
            if(giornilav > CedolinoCorrente.GiorniLavorati)
            {
                MessageBox.Show("Attenzione la somma delle giornate non può essere maggiori di quelle lavorate.", InfoGlobali.TitoloMessaggio);
                return;
            }
            CedolinoCorrente.CedoliniDmag.Add(clone);
            CedolinoDmagCorrente = new Cedolinidmag();
            FocusCedoliniDmag();
        }

        private bool CanRimuoviCedoliniDmag()
        {
            if (CedolinoDmagCorrente == null)
                return false;
            return true;
        }

        private void RimuoviCedoliniDmag()
        {
            CedolinoCorrente.CedoliniDmag.Remove(CedolinoDmagCorrente);
            CedolinoDmagCorrente = new Cedolinidmag();
            FocusCedoliniDmag();
        }

        #endregion

        #region Cambio Tipo Elaborazione

        internal void CambiaTipoElaborazione()
        {
            if (this.ListaCedolini == null || ListaCedolini.Count == 0)
                return;
            WPFCambiaTipoElaborazione wpfcte = new WPFCambiaTipoElaborazione(this);
            wpfcte.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wpfcte.ShowDialog();
            // The dialog leaves CedoliniTipiCambio null when no type is chosen. In that case no
            // statement is changed, but the list is still reloaded.
            if (CedoliniTipiCambio != null)
            {
                foreach (Cedolini c in ListaCedolini)
                {
                    provider.CambiaTipoElaborazione(c.Id, CedoliniTipiCambio.Id);
                }
            }
            CaricaCedolini();
        }


        public void CalcolaVociCollegateCollaboratori()
        {
            if (CedolinitipiCorrente.Tipo != "O")
                return;
            PresenzeVVM.ListaTotali = new ObservableCollection<Presenze.Model.PresenzeTotali>();
            CalcolaVociCollegate();

        }

        #endregion

        #region Prospetto TFR

        public void CaricaProspettoTFR()
        {
            if (CedolinoCorrente.DatiTfr == null)
                return;
            ProspettoTFRCorrente = new Prospettitfr();
            ProspettoTFRCorrente.RagionprineVaneAzienda = AziendaCorrente.RagionprineVane;
            ProspettoTFRCorrente.RagionprineVaneDipendente = DipendenteCorrente.Anagrafica.RagionprineVane;
            ProspettoTFRCorrente.DataAssunzione = DipendenteCorrente.DataAssunzione;
            ProspettoTFRCorrente.DataLicenziamento = DipendenteCorrente.DataLicenziamento;
            ProspettoTFRCorrente.MesiTotali = CedolinoCorrente.DatiTfr.MesiTotali;
            ProspettoTFRCorrente.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali;
            ProspettoTFRCorrente.Mesi2000TempoParziale = CedolinoCorrente.DatiTfr.Mesi2000TempoParziale;
            ProspettoTFRCorrente.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali;
            ProspettoTFRCorrente.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali;
            ProspettoTFRCorrente.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale;
            ProspettoTFRCorrente.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali;
            ProspettoTFRCorrente.RedditoRiferimento = CedolinoCorrente.DatiTfr.RedditoRiferimento;

            ProspettoTFRCorrente.AliquotaTFR = CedolinoCorrente.Piede.AliquotaTfr;
            ProspettoTFRCorrente.Accantonamento2000 = CedolinoCorrente.DatiTfr.Accantonamento2000;
            ProspettoTFRCorrente.AccantonamentoTotale = CedolinoCorrente.DatiTfr.AccantonamentoAnnoPrecedente;
            // The total starts from the previous year's accrual plus the previous year's advances.
            // The post-2001 share is whatever remains above the pre-2001 accrual.
            ProspettoTFRCorrente.AccantonamentoTotale = ProspettoTFRCorrente.AccantonamentoTotale.AggiungiValore(CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente);
            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.AccantonamentoTotale.SottraiValore(ProspettoTFRCorrente.Accantonamento2000);
            ProspettoTFRCorrente.AccantonamentoCorrente = CedolinoCorrente.DatiTfr.AccantonamentoAnnoCorrente;
            ProspettoTFRCorrente.AccantonamentoCorrente = ProspettoTFRCorrente.AccantonamentoCorrente.SottraiValore(CedolinoCorrente.DatiTfr.ContributoIvsFondo);
            ProspettoTFRCorrente.RivalutazioneTotaleNetta = CedolinoCorrente.DatiTfr.RivalutazioneTotaleNetta;
            ProspettoTFRCorrente.RivalutazioneNetta = CedolinoCorrente.DatiTfr.RivalutazioneAnnoNetta;
            ProspettoTFRCorrente.AccantonamentoFondi2000 = DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000;
            ProspettoTFRCorrente.AccantonamentoFondiTotale = CedolinoCorrente.DatiTfr.FondiAnnoPrecedente.AggiungiValore(CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo);
            ProspettoTFRCorrente.AccantonamentoFondi2001 = ProspettoTFRCorrente.AccantonamentoFondiTotale.SottraiValore(ProspettoTFRCorrente.AccantonamentoFondi2000);

            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.Accantonamento2001.AggiungiValore(ProspettoTFRCorrente.AccantonamentoFondi2000);
            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.Accantonamento2001.AggiungiValore(ProspettoTFRCorrente.AccantonamentoFondi2001);

            ProspettoTFRCorrente.AccantonamentoTotale = ProspettoTFRCorrente.AccantonamentoTotale.AggiungiValore(ProspettoTFRCorrente.AccantonamentoFondiTotale);
            ProspettoTFRCorrente.AccantonamentoTotale = ProspettoTFRCorrente.AccantonamentoTotale.SottraiValore(CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo);
            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.Accantonamento2001.SottraiValore(CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo);
            ProspettoTFRCorrente.Imponibile2000 = CedolinoCorrente.DatiTfr.Imponibile2000 - ProspettoTFRCorrente.AccantonamentoFondi2000.ToDecimal();
            ProspettoTFRCorrente.Imponibile2001 = CedolinoCorrente.DatiTfr.Imponibile2001 + ProspettoTFRCorrente.AccantonamentoFondi2000.ToDecimal();
            ProspettoTFRCorrente.ImponibileTotale = CedolinoCorrente.DatiTfr.ImponibileTotale;
            ProspettoTFRCorrente.Abbattimento = CedolinoCorrente.DatiTfr.Abbattimento;
            ProspettoTFRCorrente.Detrazioni = CedolinoCorrente.DatiTfr.Detrazione;
            ProspettoTFRCorrente.DetrazioniStagionali = CedolinoCorrente.DatiTfr.DetrazioneStagionali;
            ProspettoTFRCorrente.ImpostaDovuta = CedolinoCorrente.Piede.RitenuteSaldoTfr;
            ProspettoTFRCorrente.ImpostaDovuta = ProspettoTFRCorrente.ImpostaDovuta.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente);
            ProspettoTFRCorrente.ImpostaDovuta = ProspettoTFRCorrente.ImpostaDovuta.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoCorrente);
            ProspettoTFRCorrente.ImpostaCorrente = CedolinoCorrente.Piede.RitenuteSaldoTfr.AggiungiValore(CedolinoCorrente.Piede.RitenuteAnticipiTfr);
            ProspettoTFRCorrente.ImpostaCorrente = ProspettoTFRCorrente.ImpostaCorrente.AggiungiValore(CedolinoCorrente.Piede.RitenuteAccontiTfr);
            // The tax withheld now is the tax due (balance plus previous and current advances)
            // minus the tax of this statement.
            ProspettoTFRCorrente.ImpostaTrattenuta = ProspettoTFRCorrente.ImpostaDovuta.SottraiValore(ProspettoTFRCorrente.ImpostaCorrente);
            ProspettoTFRCorrente.AnticipiAnnoPrecedente = CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente;
            ProspettoTFRCorrente.AnticipiAnnoCorrente = CedolinoCorrente.DatiTfr.AnticipiAnnoCorrente;
            ProspettoTFRCorrente.Anticipazione = CedolinoCorrente.DatiTfr.Anticipazioni.AggiungiValore(CedolinoCorrente.DatiTfr.Acconti);
            ProspettoTFRCorrente.TotaleAnticipiPrecedente = ProspettoTFRCorrente.AnticipiAnnoPrecedente.AggiungiValore(ProspettoTFRCorrente.AnticipiAnnoCorrente);
            // The net severance starts from the stored TfrNetto and adds the accruals and
            // revaluation. It then takes off this statement's tax, the advances and the fund
            // accruals.
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.AggiungiValore(ProspettoTFRCorrente.AccantonamentoTotale);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.AggiungiValore(ProspettoTFRCorrente.AccantonamentoCorrente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.AggiungiValore(ProspettoTFRCorrente.RivalutazioneNetta);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.ImpostaCorrente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.AnticipiAnnoPrecedente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.AnticipiAnnoCorrente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.AccantonamentoFondiTotale);

        }

        private void StampaProspettoTFR()
        {
            ObservableCollection<Prospettitfr> prospetto = new ObservableCollection<Prospettitfr>();
            prospetto.Add(ProspettoTFRCorrente);
            ElsatixXPS wpfdxps = null;
            // Statements carrying advances print with the advance layout. All others print the
            // standard statement layout.
            if (CedolinoCorrente.DatiTfr != null && !CedolinoCorrente.DatiTfr.Anticipazioni.IsNullOrZero())
                wpfdxps = new ElsatixXPS(prospetto, new UCCalcoloCedoliniStampaAnticipoTFR());
            else
                wpfdxps = new ElsatixXPS(prospetto, new UCCalcoloCedoliniStampaProspettoTFR());
            wpfdxps.ShowDialog();
        }
        #endregion

        #region Contributo CassaEdile

        private bool CanCalcoloContributoLicenziamento()
        {
            if (DipendenteCorrente == null)
                return false;
            return !DipendenteCorrente.DataLicenziamento.IsNullOrZero();
        }

        private void CalcoloContributoLicenziamento()
        {
            // Recalculating overwrites an existing contribution, so it needs confirmation first.
            // The default answer is No.
            if (!CedolinoCorrente.ContributoLicenziamento.IsNullOrZero())
            {
                if (MessageBox.Show("Contributo già presente. Confermi il calcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            DateTime datainizio = DipendenteCorrente.DataAssunzione;
            DateTime datafine = DipendenteCorrente.DataLicenziamento.Value;
            // A seniority date earlier than the hire date replaces it as the start of the count. A
            // later one is ignored.
            if (!DipendenteCorrente.RapportoLavoro.DataAnzianita.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataAnzianita < DipendenteCorrente.DataAssunzione)
                datainizio = DipendenteCorrente.RapportoLavoro.DataAnzianita.Value;
            // Months are counted inclusively from the start month to the current processing month
            // (MeseCorrente/AnnoCorrente), not to the dismissal month. March 2020 to February 2021
            // gives 2-3+12+1 = 12.
            int mesi = MeseCorrente - datainizio.Month;
            mesi = mesi + ((AnnoCorrente - datainizio.Year) * 12) + 1;
            DateTime pDateInizioMese = new DateTime(datainizio.Year, datainizio.Month, 1);
            DateTime pDateFineMese = pDateInizioMese.AddMonths(1).AddDays(-1);
            // Days from the start date to the end of bridator month, counted inclusively. Fewer than 15
            // days means the first month is not counted: a start on the 20th of a 31-day month
            // gives 12 days.
            Double giorni = (pDateFineMese - datainizio).TotalDays + 1;
            if (giorni < 15)
                mesi--;
            pDateInizioMese = new DateTime(datafine.Year, datafine.Month, 1);
            // Days from the 1st of the dismissal month to the dismissal date, counted inclusively.
            // Fewer than 15 days means the last month is dropped too: the 10th gives 10 days.
            giorni = (datafine - pDateInizioMese).TotalDays + 1;
            if (giorni < 15)
                mesi--;
            if (mesi > 36)
                mesi = 36;
            // The contribution is the yearly amount in DatiVigenti spread over months and capped
            // at 36. For example, hire on 20 March 2020 with dismissal on 10 February 2021 gives
            // 12 months, minus one each for the short first and last months, so 10 months, paid as
            // yearly/12*10 rounded to cents.
            CedolinoCorrente.ContributoLicenziamento = Math.Round(DatiVigenti.ContributoLicenziamento / 12 * mesi, 2);
        }
        #endregion


        #region Contributo Startup

        private bool CanCalcoloPercentualePartTime()
        {
            if (DipendenteCorrente == null)
                return false;
            return true;
        }

        private void CalcoloPercentualePartTime()
        {
            Decimal vecchiaPercentuale = DipendenteCorrente.PercentualePartTime;
            DipendenteCorrente.PercentualePartTime = CedolinoCorrente.PercentualePartTime.Value;
            // The new percentage and the rescaled amounts are also written into Buffer slots 98
            // and 82-84. These must stay in step with the Minimi fields, since the formulas read
            // the percentage back from Buffer[98].
            DipendenteCorrente.Buffer[98] = DipendenteCorrente.PercentualePartTime;
            // The counters are recalculated after the percentage is stored, so they see the new
            // value.
            CalcolaContatoriCoefficienti();
            // The rateo is rescaled before RetribuzioneMensile is overwritten below, because with
            // no previous percentage it is derived from the old monthly figure. For example, 1200
            // monthly at 50% gives 1200/12/100*50 = 50.00.
            if (vecchiaPercentuale == 0)
                DipendenteCorrente.Minimi.RetribuzioneRateo = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / 12 / 100 * DipendenteCorrente.Buffer[98], 2);
            else
                DipendenteCorrente.Minimi.RetribuzioneRateo = Math.Round(DipendenteCorrente.Minimi.RetribuzioneRateo / vecchiaPercentuale * DipendenteCorrente.Buffer[98], 2);
            // A previous percentage of 0 is treated as full time (100), so the amounts are scaled
            // straight to the new percentage. From 50% to 75%, a monthly 1000.00 becomes
            // 1000/50*75 = 1500.00.
            Decimal divisore = vecchiaPercentuale == 0 ? 100 : vecchiaPercentuale;
            DipendenteCorrente.Minimi.RetribuzioneMensile = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / divisore * DipendenteCorrente.Buffer[98], 2);
            DipendenteCorrente.Minimi.RetribuzioneGiornaliera = Math.Round(DipendenteCorrente.Minimi.RetribuzioneGiornaliera / divisore * DipendenteCorrente.Buffer[98], 2);
            DipendenteCorrente.Buffer[82] = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
            DipendenteCorrente.Buffer[83] = DipendenteCorrente.Minimi.RetribuzioneMensile;
            DipendenteCorrente.Buffer[84] = DipendenteCorrente.Minimi.RetribuzioneRateo;

        }

        #endregion

        #region Template Esportazione Dati
        private bool DataStorica()
        {
            bool swOk = false;
            // Returns true for a fixed list of companies, matched on CodiceFiscale. One entry is
            // matched on PartitaIva instead.
            if (AziendaCorrente.CodiceFiscale == "00000000001")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X001X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000002")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X002X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000003")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000004")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X003X")
                swOk = true;
            if (AziendaCorrente.PartitaIva == "00000000005")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X004X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X005X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000006")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X006X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000007")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000008")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000009")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X007X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000010")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X008X")
                swOk = true;
            return swOk;
        }

        #endregion

        #region Campi Calcolabili
        public void VerificaPresenzaCedolini()
        {
            isEnabledTipoElaborazione = provider.VerificaPresenzaCedolini(CedolinitipiCorrente.Id);
        }

        public void VerificaPresenzaProspettiContabili()
        {
            swVerificaPresenzaProspettiContabili = false;
            if (!swCedolinoCalcolato)
                return;
            swCedolinoCalcolato = false;
            // The question is asked only once per calculation, because the flag is cleared first.
            // The result flag is true only when monthly accounting already exists and the user
            // chooses to redo it.
            if (provider.VerificaPresenzaProspettiContabili(AziendaCorrente.Id, AnnoCorrente, MeseCorrente))
            {
                if (MessageBox.Show("Attenzione presenza di calcoli mensili. Vuoi rifare i calcoli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                swVerificaPresenzaProspettiContabili = true;
            }
        }



        #endregion


        #region Campi Calcolati

        internal void ImpostaImpostaNetta()
        {
            int percentuale = -1;
            CedolinoCorrente.Piede.ConguaglioCredito = null;
            CedolinoCorrente.Piede.ImpostaNetta = null;
            // A negative withholding is a credit to the employee: it is moved into
            // ConguaglioCredito with bridator sign flipped, and the net tax stays null. Zero or
            // positive withholding goes to ImpostaNetta. Both fields are cleared first so only one
            // of them is ever set.
            if (CedolinoCorrente.Piede.RitenuteFiscali != null && CedolinoCorrente.Piede.RitenuteFiscali < 0)
                CedolinoCorrente.Piede.ConguaglioCredito = CedolinoCorrente.Piede.RitenuteFiscali * percentuale;
            else
                CedolinoCorrente.Piede.ImpostaNetta = CedolinoCorrente.Piede.RitenuteFiscali;
        }

        internal void CalcoloBonusCovid19()
        {
            int percentuale = 100;
            // Cleared first, so no bonus days leaves the field null rather than a stale value.
            CedolinoCorrente.Piede.BonusCovid19 = null;
            if (!CedolinoCorrente.Piede.GiorniBonusCovid19.IsNullOrZero())
            {
                // The bonus is stored as a percentage of the month's workable days, capped at 100.
                // For example, 11 of 22 days gives 50.00.
                CedolinoCorrente.Piede.BonusCovid19 = FunzioniNumeriche.Arrotonda(100 * (decimal)CedolinoCorrente.Piede.GiorniBonusCovid19.Value / DipendenteCorrente.GiorniLavorabiliMese, 2);
                if (CedolinoCorrente.Piede.BonusCovid19 > percentuale)
                    CedolinoCorrente.Piede.BonusCovid19 = percentuale;
            }
        }

        internal void AggiornaAnfCig()
        {
            int Ordine = 1;
            // Any earlier automatic line S/31 is removed first, so running this again never
            // duplicates it. It is only re-added when the direct-payment amount is non-zero, and
            // then the totals are recomputed.
            Cedolinicorpo cce = CedolinoCorrente.Vocicorpo.FirstOrDefault(x => x.Voce != null && x.Voce.TipoVoceAutomatica == "S" && x.Voce.Codice == 31);
            if (cce != null)
                CedolinoCorrente.Vocicorpo.Remove(cce);
            if (!CedolinoCorrente.Piede.AnfCigPagamentoDiretto.IsNullOrZero())
                AggiungiVoceCorpoAutomatica("S", 31, CedolinoCorrente.Piede.AnfCigPagamentoDiretto, Ordine);
            CalcoloCompetenzeTrattenute(true);
        }

        public Boolean ControlloBonusCovid19Erogato()
        {
            bool swOk = false;
            if (StoricoCedolini != null && StoricoCedolini.Count() > 0)
            {
                // Null bonuses are skipped by the sum. The result is true only when some earlier
                // statement paid a positive bonus.
                decimal? sommaca = StoricoCedolini.Sum(z => z.Piede.BonusCovid19);
                if (sommaca > 0)
                    swOk = true;
            }
            return swOk;
        }
        #endregion
    }
}

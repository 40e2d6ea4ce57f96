/*
 * Drives the add, edit, delete and save cycle of Intrastat records and their printing, working on
 * the shared IntrastatCorrente record and the UCIG page. Aggiungi or Modifica sets the current
 * record and opens the management page. VisualizzaModello picks the operation list, then
 * VisualizzaUC loads the form that matches the model and operation type, recomputes swStatitico
 * and fills the progressive and the nomenclature list. AggiornaIntrastat relies on that flag to
 * blank the statistical fields before saving. Stampa presets the print parameters, and
 * EseguiStampa builds the PDF path and hands data reading and PDF building to a BackgroundWorker.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using Intrastat.DataAccess;
using Intrastat.Model;
using LibreriaPDF;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Microsoft.EntityFrameworkCore.Migrations.Operations;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;

namespace Intrastat.VVModel
{
    public partial class IntrastatVVM : INotifyPropertyChanged
    {
        #region Funzioni
        public void Aggiungi()
        {


            // The country list is reloaded from the provider when it is missing, empty, or holds
            // no entry for AnnoCorrente, so lookups such as ctrPartitaIva match the working year.
            if (ListaComuni == null || ListaComuni.Count() == 0 || ListaComuni.FirstOrDefault(x => x.Anno == AnnoCorrente) == null)
                ListaComuni = provider.GetStati(AnnoCorrente);


            VediPageGestione();
            IntrastatCorrente = new Model.Intrastat();
            IntrastatCorrente.IdAttivita = AttivitaCorrente.Id;
            IntrastatCorrente.Esercizio = AnnoCorrente;
            IntrastatCorrente.Mese = MeseCorrente;
            IntrastatCorrente.TipoModello = ModelloCorrente;
            // A new record with no model selected defaults to "CB", so VisualizzaUC always has a
            // model to switch on.
            if (string.IsNullOrEmpty(ModelloCorrente))
                IntrastatCorrente.TipoModello = "CB";
            IntrastatCorrente.TipoOperazione = OperazioneCorrente;
            // The filter value "T" is never stored; the record gets a null operation type, which
            // VisualizzaUC handles as the base form rather than a "+" or "-" rectification.
            if (OperazioneCorrente == "T")
                IntrastatCorrente.TipoOperazione = null;
            IntrastatCorrente.Progressivo = 1;
            // When opened from prima nota, the record is prefilled with that entry's country, VAT
            // code and id.
            if(swRichiamoEsterno)
            {
                IntrastatCorrente.Stato = ComunePrimaNota;
                IntrastatCorrente.CodiceIva = PartitaIvaPrimaNota;
                IntrastatCorrente.IdPrimaNota = IdPrimanota;
                // The amount is what remains of the prima nota total after the records already
                // listed. Null-type and "+" amounts are subtracted and "-" amounts are added back.
                // Example: total 1000, base records 600, "+" records 100, "-" records 50 gives
                // 1000 - 600 - 100 + 50 = 350. The same value is used for both the euro and the
                // currency amount.
                Decimal? ammontare = TotalePrimaNota;
                ammontare = ammontare.SottraiValore(ListaIntrastat.Where(x => x.TipoOperazione == null).Sum(x => x.AmmontareOperazione ));
                ammontare = ammontare.SottraiValore(ListaIntrastat.Where(x => x.TipoOperazione == "+").Sum(x => x.AmmontareOperazione));
                ammontare = ammontare.AggiungiValore(ListaIntrastat.Where(x => x.TipoOperazione == "-").Sum(x => x.AmmontareOperazione));
                IntrastatCorrente.AmmontareOperazione = ammontare;
                IntrastatCorrente.AmmontareOperazioneValuta = ammontare;
            }

            // Both flags are reset for the new record; swStatitico is recomputed later by
            // VisualizzaUC.
            swUS = false;
            swStatitico = false;

            UCIG.txtPeriodo.Focus();
        }
        internal void VisualizzaModello()
        {
            if (IntrastatCorrente.TipoModello != null)
            {
                // Acquisti operations are used when the year is before 2022, when the model starts
                // with "A", or when the model is "CS"; only other models from 2022 on get the 2022
                // cessioni list. Example: CB 2021 gives acquisti, CB 2022 gives cessioni 2022, AB
                // 2023 gives acquisti.
                if (!(IntrastatCorrente.Esercizio >= 2022 && !IntrastatCorrente.TipoModello.StartsWith("A")) || IntrastatCorrente.TipoModello == "CS")
                    ListaOperazioni = new ObservableCollection<Tabelle>(ListaOperazioniAcquisti);
                else
                    ListaOperazioni = new ObservableCollection<Tabelle>(ListaOperazioniCessioni2022);
                if(UCIG != null)
                {
                    // Entries without a code are dropped only when the page exists. The combo
                    // source is cleared before the new collection is assigned.
                    ListaOperazioni = new ObservableCollection<Tabelle>(ListaOperazioni.Where(x => x.Codice != null));
                    UCIG.txtOperazione.ItemsSource = null;
                    UCIG.txtOperazione.ItemsSource = ListaOperazioni;
                }    
            }
            // VisualizzaUC runs even when TipoModello is null, so the old form is still removed
            // from the grid.
            VisualizzaUC();
        }

        internal void VisualizzaUC()
        {
            // The previous form is removed before another is added, so the grid holds at most the
            // one control created below.
            if (UCIG.grdModello != null)
                UCIG.grdModello.Children.Clear();
            switch (IntrastatCorrente.TipoModello)  // viene visualizzato il modello appropriato in base al tipo di operazione
            {
               case "CB":
               switch(IntrastatCorrente.TipoOperazione)
                {
                    case null:

                        UCICB = new UCIntrastatCessioneBeni(this);
                        UCIG.grdModello.Children.Add(UCICB);
                        // Up to 2021 the single-level nature list and the 2010 delivery terms are
                        // used, and the second-level nature and PO fields are disabled or hidden.
                        // From 2022 on the "A" nature list, the 2022 delivery terms and the
                        // second-level list are used.
                        if (IntrastatCorrente.Esercizio <= 2021)
                        {
                            UCICB.lstNatura.ItemsSource = ListaNatura;
                            UCICB.lstNaturaB.IsEnabled = false;
                            UCICB.cmbConsegna.ItemsSource = ListaConsegna2010;
                            UCICB.lblPO.Visibility = Visibility.Hidden;
                            UCICB.cmbPO.Visibility = Visibility.Hidden;
                        }
                        else
                        {
                            UCICB.lstNatura.ItemsSource = ListaNaturaA;
                            UCICB.lstNaturaB.IsEnabled = true;
                            // CaricaListaNaturaB writes into UCICB, so it must run after UCICB is
                            // created just above.
                            CaricaListaNaturaB();
                            UCICB.cmbConsegna.ItemsSource = ListaConsegna2022;
                            UCICB.lblPO.Visibility = Visibility.Visible;
                            UCICB.cmbPO.Visibility = Visibility.Visible;
                        }
                        break;
                    case "+":
                    case "-":
                        UCICBR = new UCIntrastatCessioneBeniRettifiche(this);
                        UCIG.grdModello.Children.Add(UCICBR);
                        if (IntrastatCorrente.Esercizio <= 2021)
                            UCICBR.lstNatura.ItemsSource = ListaNatura;
                        else
                            UCICBR.lstNatura.ItemsSource = ListaNaturaA;
                        break;

                    // The "C" operation type has a form only under model CB; an operation type
                    // with no matching case leaves the grid empty.
                    case "C":
                        UCICBC = new UCIntrastatCessioneBeniCallofStock(this);
                        UCIG.grdModello.Children.Add(UCICBC);
                        break;
                }
                    break;
                case "CS":
                    switch (IntrastatCorrente.TipoOperazione)
                    {
                        case null:
                            UCICS = new UCIntrastatCessioneServizi(this);
                            UCIG.grdModello.Children.Add(UCICS);
                            break;
                        case "+":
                        case "-":
                            UCICSR = new UCIntrastatCessioneServiziRettifiche(this);
                            UCIG.grdModello.Children.Add(UCICSR);
                            // When the record has neither a customs section nor an office, both
                            // are taken from the annual data. The office is the section padded to
                            // six digits, for example 12345 becomes "012345". If the annual
                            // section is null or zero, the office stays empty.
                            if (IntrastatCorrente.SezioneDoganale.IsNullOrZero() && string.IsNullOrEmpty(IntrastatCorrente.UfficioDogana))
                            {
                                IntrastatCorrente.SezioneDoganale = DatiAnnuali.IntraSezioneDogana;
                                if (!DatiAnnuali.IntraSezioneDogana.IsNullOrZero())
                                    IntrastatCorrente.UfficioDogana = DatiAnnuali.IntraSezioneDogana.Value.ToString("000000");
                            }
                            break;
                    }
                    break;
                case "AB":
                    switch (IntrastatCorrente.TipoOperazione)
                    {
                        case null:
                            UCIAB = new UCIntrastatAcquistiBeni(this);
                            UCIG.grdModello.Children.Add(UCIAB);
                            if (IntrastatCorrente.Esercizio <= 2021)
                            {
                                UCIAB.lstNatura.ItemsSource = ListaNatura;
                                UCIAB.lstNaturaB.IsEnabled = false;
                                UCIAB.cmbConsegna.ItemsSource = ListaConsegna2010;
                            }
                            else
                            {
                                UCIAB.lstNatura.ItemsSource = ListaNaturaA;
                                UCIAB.lstNaturaB.IsEnabled = true;
                                CaricaListaNaturaB();
                                UCIAB.cmbConsegna.ItemsSource = ListaConsegna2022;
                            }
                            break;
                        case "+":
                        case "-":
                            UCIABR = new UCIntrastatAcquistiBeniRettifiche(this);
                            UCIG.grdModello.Children.Add(UCIABR);
                            if (IntrastatCorrente.Esercizio <= 2021)
                                UCIABR.lstNatura.ItemsSource = ListaNatura;
                            else
                                UCIABR.lstNatura.ItemsSource = ListaNaturaA;
                            break;
                    }
                    break;
                case "AS":
                    switch (IntrastatCorrente.TipoOperazione)
                    {
                        case null:
                            UCIAS = new UCIntrastatAcquistiServizi(this);
                            UCIG.grdModello.Children.Add(UCIAS);
                            break;
                        case "+":
                        case "-":
                            UCIASR = new UCIntrastatAcquistiServiziRettifiche(this);
                            UCIG.grdModello.Children.Add(UCIASR);
                            if (IntrastatCorrente.SezioneDoganale.IsNullOrZero() && string.IsNullOrEmpty(IntrastatCorrente.UfficioDogana))
                            {
                                IntrastatCorrente.SezioneDoganale = DatiAnnuali.IntraSezioneDogana;
                                if (!DatiAnnuali.IntraSezioneDogana.IsNullOrZero())
                                    IntrastatCorrente.UfficioDogana = DatiAnnuali.IntraSezioneDogana.Value.ToString("000000");
                            }
                            break;
                    }
                    break;
            }
            // The statistical section applies only with monthly sales periodicity ("M") plus the
            // annual flag for the direction: spedizioni for models starting with "C", arrivi for
            // those starting with "A". TipoModello must be non-empty here because its first
            // character is read.
            swStatitico = false;

            if (DatiAnnuali.IntraPeriodoVendite == "M" && DatiAnnuali.IntraValoreAnnuoSpedizioni == true && IntrastatCorrente.TipoModello.Substring(0, 1) == "C")
                swStatitico = true;
            if (DatiAnnuali.IntraPeriodoVendite == "M" && DatiAnnuali.IntraValoreAnnuoArrivi == true && IntrastatCorrente.TipoModello.Substring(0, 1) == "A")
                swStatitico = true;
            // Only unsaved records (Id 0) get a progressive from the provider, based on activity,
            // year, month and model; saved records keep theirs.
            if (IntrastatCorrente.Id == 0)
                IntrastatCorrente.Progressivo = provider.LeggiProgressivo(AttivitaCorrente.Id, IntrastatCorrente.Esercizio, IntrastatCorrente.Mese, IntrastatCorrente.TipoModello);

            // The nomenclature list for the record's year falls back to the previous year when
            // that year has no entries, for example 2024 with no rows uses 2023.
            ListaNomenclaturaAnno = new ObservableCollection<Nomenclaturaintra>(ListaNomenclatura.Where(x => x.Anno == IntrastatCorrente.Esercizio));
            if(ListaNomenclaturaAnno.Count() == 0)
                ListaNomenclaturaAnno = new ObservableCollection<Nomenclaturaintra>(ListaNomenclatura.Where(x => x.Anno == IntrastatCorrente.Esercizio - 1));
        }
        /// <summary>
        /// The second-level nature list is narrowed to entries whose Sottotipo equals the chosen
        /// nature, with a blank entry inserted first so no value can be selected. Only the CB and
        /// AB forms show this list. When the nature is empty or ListaNaturaB is null, nothing
        /// changes and the combo keeps its previous source.
        /// </summary>
        internal void CaricaListaNaturaB()
        {
            if (!string.IsNullOrEmpty(IntrastatCorrente.NaturaTransazione) && ListaNaturaB != null)
            {
                ListaNaturaBA = new ObservableCollection<Tabelle>(ListaNaturaB.Where(x => x.Sottotipo == IntrastatCorrente.NaturaTransazione));
                ListaNaturaBA.Insert(0, new Tabelle() { Codice = "", Descrizione = "" });
                switch (IntrastatCorrente.TipoModello)
                {
                    case "CB":
                        UCICB.lstNaturaB.ItemsSource = null;
                        UCICB.lstNaturaB.ItemsSource = ListaNaturaBA;
                        break;
                    case "AB":
                        UCIAB.lstNaturaB.ItemsSource = null;
                        UCIAB.lstNaturaB.ItemsSource = ListaNaturaBA;
                        break;
                }
            }
         }
        /// <summary>
        /// Opens an existing record. The nomenclature is looked up by code across all years and the
        /// first match is used. Unlike VisualizzaUC, the year list here has no fallback to the
        /// previous year.
        /// </summary>
        public void Modifica(object Intrastatselezionato)
        {
            IntrastatCorrente = (Model.Intrastat)Intrastatselezionato;
            Nomenclatura = null;
            if (!string.IsNullOrEmpty(IntrastatCorrente.NomenclaturaCombinata))
                Nomenclatura = ListaNomenclatura.FirstOrDefault(x => x.CodiceNomenclatura == IntrastatCorrente.NomenclaturaCombinata);
            ListaNomenclaturaAnno = new ObservableCollection<Nomenclaturaintra>(ListaNomenclatura.Where(x => x.Anno == IntrastatCorrente.Esercizio));
            Cpa2008 = null;
            // The CPA service is looked up only when the record has a non-zero service code;
            // otherwise the selection stays null.
            if (!IntrastatCorrente.CodiceServizio.IsNullOrZero())
                Cpa2008 = ListaCpa2008.FirstOrDefault(x => x.Codice == IntrastatCorrente.CodiceServizio);
            swUS = false;
            swStatitico = false;
            VediPageGestione();
            UCIG.txtPeriodo.Focus();
        }
        public void Cancella()
        {
            // The dialog defaults to No, so confirming needs an explicit Yes.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
              MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaIntrastata(IntrastatCorrente);
            EsciPageGestione();
        }
        /// <summary>
        /// When the record is not statistical, the statistical fields are blanked before saving, so
        /// values typed in an earlier statistical state are not stored. Model AS keeps its country
        /// of provenance.
        /// </summary>
        internal void AggiornaIntrastat()
        {
            if (swStatitico == false)
            {
                IntrastatCorrente.MassaNetta = null;
                IntrastatCorrente.UnitaSupplementari = null;
                IntrastatCorrente.ValoreStatistico = null;
                IntrastatCorrente.CondizioniConsegna = string.Empty;
                IntrastatCorrente.ModoTrasporto = null;
                if (IntrastatCorrente.TipoModello != "AS")
                    IntrastatCorrente.PaeseProvenienza = string.Empty;
                IntrastatCorrente.PaeseOrigine = string.Empty;
                IntrastatCorrente.PaeseDestinazione = string.Empty;
                IntrastatCorrente.ProvinciaOrigine = string.Empty;
                IntrastatCorrente.ProvinciaDestinazione = string.Empty;
            }
            provider.AggiornaIntrastat(IntrastatCorrente);
            EsciPageGestione();
        }
        internal void ctrPartitaIva()
        {
            // The VAT code length is checked against the country found by its cadastral code. With
            // no matching country no check is made, and a wrong length only shows a message
            // without blocking the save.
            Model.Comuni Comune = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == IntrastatCorrente.Stato);
            if (Comune != null && IntrastatCorrente.CodiceIva.Length != Comune.LunghezzaPartitaIva)
                MessageBox.Show("Lunghezza Codice iva errato (" + Comune.LunghezzaPartitaIva + ")", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }
        internal void StampaElencoIntra()
        {
            // Month 0 means no month is selected, and the list is produced only for a single
            // month.
            if (MeseCorrente == 0)
            {
                MessageBox.Show("Scegliere un mese", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            ObservableCollection<IntrastatElenco> e = provider.IntraElenco(AnnoCorrente, MeseCorrente);
            List<ParametriReport> elenco = new List<ParametriReport>();
            ParametriReport Par1 = new ParametriReport();
            Par1.Nome = "Anno";
            // Both year and month are formatted with four digits, so month 3 is passed as "0003".
            Par1.Valore = AnnoCorrente.ToString("0000");
            elenco.Add(Par1);
            ParametriReport Par2 = new ParametriReport();
            Par2.Nome = "Mese";
            Par2.Valore = MeseCorrente.ToString("0000");
            elenco.Add(Par2);

            // The report receives the list rows from the provider plus the two parameters, and is
            // shown straight away.
            ElsatixRepo rs = new ElsatixRepo("Intrastat", e, "IntrastatElenco.rdlc", elenco);
            rs.Show();
        }


        internal void Stampa()
        {
            // The print form starts from the current filters, with month 0 replaced by 1, and
            // fixed defaults for model, period, file type, date and file number.
            MeseStampa = MeseCorrente;
            if (MeseStampa == 0)
                MeseStampa = 1;
            AnnoStampa = AnnoCorrente;
            ModelloStampa = "A";
            PeriodoStampa = "3";
            TipoFileStampa = "I";
            DataStampa = DateTime.Today;
            NumeroFileStampa = 1;
            VediPageStampa();
        }
        internal void EseguiStampa()
        {
            // Same country reload as in Aggiungi, keyed on AnnoCorrente even though printing uses
            // AnnoStampa.
            if (ListaComuni == null || ListaComuni.Count() == 0 || ListaComuni.FirstOrDefault(x => x.Anno == AnnoCorrente) == null)
                ListaComuni = provider.GetStati(AnnoCorrente);

            // The target folder is built as \\server\share\StampeExport\Azienda 0007\2024, with
            // the company code and the year zero-padded. The suggested name is "Intra" plus the
            // model and two-digit month, for example IntraA03.
            string percorso = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
            percorso = percorso + "\\Azienda " + AziendaCorrente.Codice.ToString("0000") + "\\" + AnnoStampa.ToString("0000");
            NomePdf = Libreria.Varie.SalvaFile(percorso, "Intra" + ModelloStampa + MeseStampa.ToString("00"), "PDF");
            // A null name from SalvaFile stops the print before any file is touched.
            if (NomePdf == null)
                return;
            // An existing file is deleted first; if it is locked, the user is told and printing
            // stops before the PDF merger is created.
            if (System.IO.File.Exists(NomePdf))
                try
                {
                    System.IO.File.Delete(NomePdf);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            // The merger is created on the calling thread before the worker starts, so
            // PreperaStampa works on an already assigned PdfIntra.
            PdfIntra = new MergePdf(NomePdf);
            BackgroundWorker wStampa = new BackgroundWorker();
            wStampa.DoWork += PreperaStampa;
            wStampa.RunWorkerCompleted += FinePreperaStampa;
            wStampa.RunWorkerAsync();
        }
        private void PreperaStampa(object sender, DoWorkEventArgs e)
        {
            // Data are read before the PDF is built, because PreparaPdf runs only after
            // LetturaDati has finished on the same worker thread.
            LetturaDati();
            PreparaPdf();
        }
        #endregion
    }

}

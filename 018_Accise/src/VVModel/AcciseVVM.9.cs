using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Accise.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Libreria;
using LibreriaMagazzino.DataAccess;
using Accise.Stampe;
using System.Security.Principal;
using System.Windows.Automation.Peers;
using System.Windows.Media.Effects;
using Accise.View;
using Accise.Xsd;

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {
        private void CreaTestataMovimento(Documentimagazzino DocumentoCorrente, DateTime DataDocumento, Deposito Deposito, Deposito DepositoCollegato)
        {
            // Builds a new excise movement header for DocumentoCorrente, saves it, and leaves an
            // empty line list for CreaRigoMovimento to fill.
            MovimentoMagazzino = new Movimentimagazzino();
            MovimentoMagazzino.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            MovimentoMagazzino.Sezionale = (byte)eModuli.ACCISE;
            MovimentoMagazzino.IdDocumentiMagazzino = DocumentoCorrente.Id;
            MovimentoMagazzino.DataDocumento = DataDocumento;
            MovimentoMagazzino.DataConsegnaMerce = DataDocumento;
            // Documents with TipoNumerazione "M" get no number here; every other type takes the
            // next "DOCMAG" number.
            if (DocumentoCorrente.TipoNumerazione != "M")
            {
                // The numbering key follows the document's own code unless an alternative
                // numerator is set, in which case the alternative code keys the sequence.
                var cod = (DocumentoCorrente.NumeratoreAlternativo == null) ? DocumentoCorrente.Codice : DocumentoCorrente.CodiceNumeratoreAlternativo;
                // Stays 0 when there is no depot or the depot has no activity link, so the number
                // comes from the company-wide sequence.
                var aziendaatt = 0;
                if (Deposito != null)
                {
                    if (Deposito.IdAziendeAttivita != null)
                        aziendaatt = (int)Deposito.CodiceAttivita;
                }
                // The sequence is per year of DataDocumento, so a document dated in a new year
                // starts from that year's counter.
                int num = Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, aziendaatt, MovimentoMagazzino.DataDocumento.Year, 0, cod, true);
                var nume = num.ToString();
                // Example: number 15 with suffix "A" gives "15/A"; with no suffix it stays "15".
                if (!string.IsNullOrEmpty(DocumentoCorrente.Suffisso))
                    nume = nume + "/" + DocumentoCorrente.Suffisso;
                MovimentoMagazzino.NumeroDocumento = nume;
            }
            // Deposito is dereferenced here and below with no null check, so a null depot only
            // gets through the numbering step above.
            MovimentoMagazzino.IdDeposito = Deposito.Id;
            if (DepositoCollegato != null)
                MovimentoMagazzino.IdDepositoCollegato = DepositoCollegato.Id;
            // The same choice as the numbering code: the alternative numerator id when set,
            // otherwise the document id.
            if (DocumentoCorrente.NumeratoreAlternativo != null)
                MovimentoMagazzino.IdNumeratoreDocumenti = (int)DocumentoCorrente.NumeratoreAlternativo;
            else
                MovimentoMagazzino.IdNumeratoreDocumenti = DocumentoCorrente.Id;
            // Excise data is read into the header before the save, so the stored header already
            // carries it.
            DataAccess.Accise.LetturaDatiDocumentoAccise(MovimentoMagazzino, DocumentoCorrente, Libreria.FunzioniNumeriche.ToInt(Deposito.IdSede));
            // The header is saved before any line is built, because the lines copy
            // MovimentoMagazzino.Id.
            MovimentiMagazzino.AggiornaMovimento(MovimentoMagazzino, true);
            // Replaces the line list, so call this before CreaRigoMovimento; a later call drops
            // any lines already added.
            MovimentoMagazzino.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
        }
        /// <summary>
        /// Adds one line for ArticoloMagazzino to the current header; stock is read for
        /// ArticoloAlcol, so both must be set first.
        /// </summary>
        private void CreaRigoMovimento(Documentimagazzino DocumentoCorrente, int Rigo, decimal? Quantita, decimal? Gradazione, decimal? idrati, decimal? Anidtri)
        {
            var FirstArticolo = true;
            var FirstCall = true;
            // Stock is computed for the header date only (from and to are both DataDocumento),
            // inside the excise section.
            var giacenzearticolo = Giacenze.CalcoloGiacenze(ArticoloAlcol.Id, MovimentoMagazzino.IdDeposito.Value, MovimentoMagazzino.DataDocumento.Year,
                             (short)eModuli.ACCISE, MovimentoMagazzino.DataDocumento, MovimentoMagazzino.DataDocumento, DGMagazzino);
            // aggiunge il rigo alla lista
            Movimentimagazzinoarticoli itema = new Movimentimagazzinoarticoli();
            itema.Id = 0;
            itema.IdMovimentoMagazzino = MovimentoMagazzino.Id;
            itema.IdDocumentoMagazzino = MovimentoMagazzino.IdDocumentiMagazzino;
            itema.Rigo = Rigo;
            itema.IdDeposito = MovimentoMagazzino.IdDeposito;

            itema.IdArticolo = ArticoloMagazzino.Id;
            itema.IdUnitaMisura = ArticoloMagazzino.IdUnitaMisura;
            itema.CodiceIva = ArticoloMagazzino.CodiceIva;
            itema.QuantitaImputata = Quantita;
            // The line goes into the list before LeggiArticolo, which then receives the line
            // already in place.
            MovimentoMagazzino.ListaMovimentiArticoli.Add(itema);
            // legge il codice articolo
            LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(MovimentoMagazzino,
                itema, ArticoloMagazzino, DocumentoCorrente, FirstArticolo, FirstCall, null);
            // The flag is cleared after the article read, so the later update call gets false.
            FirstArticolo = false;
            // Cleared before CalcoloQuantita, so the quantity is worked out again from the data
            // LeggiArticolo loaded.
            itema.CoefficienteCaricoScarico = null;
            MovimentiMagazzino.CalcoloQuantita(itema.QuantitaImputata, itema, DGMagazzino);
            itema.utifGrado01 = Gradazione;
            // When hydrated litres are given, the caller's litres are kept and only the unit rate
            // and the excise are computed; with null or zero, ValoriAccise derives all excise
            // values.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idrati))
            {
                itema.utifLitriIdrati = idrati;
                itema.utifLitriAnidri = Anidtri;
                itema.utifValoreUnitarioAccise = DataAccess.Accise.ValoreUnitarioAccise(MovimentoMagazzino.DataDocumento, itema,
                         ArticoloMagazzino, DocumentoCorrente.TipoRichiesta);
                itema.utifValoreAccise = DataAccess.Accise.CalcoloAccise(itema, ArticoloMagazzino, DocumentoCorrente.TipoRichiesta);
            }
            else
                DataAccess.Accise.ValoriAccise(MovimentoMagazzino.DataDocumento, MovimentoMagazzino.utifRegistro, itema, ArticoloMagazzino, DocumentoCorrente, DGMagazzino);

            // The local price calculation runs first with the stock read above; the library price
            // and amount calculations then run in that order, after the line date is set.
            CalcoloPrezzoUnitario(itema, MovimentoMagazzino, DocumentoCorrente, giacenzearticolo);
            itema.DataDocumento = MovimentoMagazzino.DataDocumento;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(itema, ArticoloMagazzino, DocumentoCorrente, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(itema, ArticoloMagazzino, DocumentoCorrente.TipoRichiesta, DGMagazzino);

            // aggiorna articolo
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, itema, MovimentoMagazzino, DocumentoCorrente, FirstArticolo, FirstCall, true, DGMagazzino);
        }
        /// <summary>
        /// Works out the document totals, then saves the header again (false, unlike the first save
        /// in CreaTestataMovimento).
        /// </summary>
        private void CalcoloTotaleDocumento(Documentimagazzino DocumentoCorrente)
        {
            MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoCorrente, MovimentoMagazzino, false, DGMagazzino);
            MovimentiMagazzino.CalcoloTotaliDocumento(MovimentoMagazzino);
            MovimentiMagazzino.AggiornaMovimento(MovimentoMagazzino, false);
        }

        #region AllineaBinding
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion
        /// <summary>
        /// Rebuilds the module's button panel from empty and shows it if it was collapsed.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            // No button is marked active after the rebuild.
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Tabelle", RichiamoTabelle);
            Pannello.AggiungiBottone("Azienda", RichiamoAzienda);
            Pannello.AggiungiBottone("Registri", RichiamoRegistri);
            Pannello.AggiungiBottone("Esistenze", RichiamoEsistenze);
            Pannello.AggiungiBottone("Lavorazione", RichiamoLavorazione);
            Pannello.AggiungiBottone("Produzione", RichiamoProduzione);
            Pannello.AggiungiBottone("Stampe", RichiamoStampe);
            Pannello.AggiungiBottone("Contrassegni", RichiamoContrassegni);
            Pannello.AggiungiBottone("Acquisizione", RichiamoAcquisizioni);
            Pannello.AggiungiBottone("Stampa registri", RichiamoStampaRegistri); // stampa registri 
            // This button is wired to an empty handler, so pressing it does nothing.
            Pannello.AggiungiBottone("InterChange", LeggiVuoto);
        }
        private void RichiamoTabelle()
        {
            Libreria.InfoPage.CambiaPage<UCAcciseTabelle>(ListaUC, this);
        }
        private void RichiamoAzienda()
        {
            ListaTA03 = DataAccess.Accise.GetTabelleaccise("TA03", true);
            ListaTA22 = DataAccess.Accise.GetTabelleaccise("TA22", true);
            ListaTATP = DataAccess.Accise.GetTabelleaccise("TP", true);
            swSede = false;
            LeggiSede();
            Libreria.InfoPage.CambiaPage<UCAcciseAzienda>(ListaUC, this);
        }
        private void RichiamoRegistri()
        {
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", true);
            swRegistro = false;
            swRegistroAnno = false;
            LeggiRegistri();
            Libreria.InfoPage.CambiaPage<UCAcciseRegistri>(ListaUC, this);
        }
        private void RichiamoEsistenze()
        {
            ListaRegistri = provider.LeggiRegistri();
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", true);
            TipoRegistro = "M";
            Libreria.InfoPage.CambiaPage<UCAcciseEsistenze>(ListaUC, this);
        }
        private void RichiamoLavorazione()
        {
            // The processing page opens dated today, quantity 1, with the alcohol article's grade
            // as the default.
            var quantita = 1;
            LavorazioneData = DateTime.Today;
            // Takes the first document with code "LAV" and the first raw-material and
            // semi-finished depots; each is null when none matches.
            LavorazioneDocumento = ListaDocumenti.FirstOrDefault(x => x.Codice == "LAV");
            LavorazioneMateriaPrima = ListaDepositi.FirstOrDefault(x => x.swDepositoMateriePrime == true);
            LavorazioneSemilavorati = ListaDepositi.FirstOrDefault(x => x.swDepositoSemilavorati == true);
            ArticoloAlcol = DataAccess.Accise.GetArticoloAlcol();
            // ArticoloAlcol is dereferenced at once, so GetArticoloAlcol must return an article.
            LavorazioneGradazione = ArticoloAlcol.UtfGrado01;
            LavorazioneQuantita = quantita;
            Libreria.InfoPage.CambiaPage<UCAcciseLavorazione>(ListaUC, this);
        }
        private void RichiamoProduzione()
        {
            ProduzioneData = DateTime.Today;
            ProduzioneswContrassegni = true;
            LeggiSede();
            Libreria.InfoPage.CambiaPage<UCAcciseProduzione>(ListaUC, this);
            // The list is cleared after the page switch, and the grid is then built on UCAP.
            ListaProduzione = null;
            VisualizzaGriglia("G", 20, UCAP.stackIntesta, UCAP.stackGriglia);
        }
        private void RichiamoStampe()
        {
            StampaTipo = "DD";
            StampaDataDal = DateTime.Today;
            StampaDataAl = DateTime.Today;
            StampaEsenzioneIva = "T";
            StampaTotaliRG = "T";
            StampaIgp = "T";
            swRG = false;
            Libreria.InfoPage.CambiaPage<UCAcciseStampe>(ListaUC, this);
        }
        private void RichiamoContrassegni()
        {
            LeggiSede();
            // The default range is the whole year after the last closing, e.g. last closing 2022
            // gives 1 Jan to 31 Dec 2023; AnnoUltimaChiusura must have a value.
            ContrassegnoDal = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            ContrassegnoAl = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
            ContrassegniswSoloResidui = true;
            ContrassegnoTipo = string.Empty;
            ContrassegnoTaglio = string.Empty;
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegno = false;
            swContrassegnoMovimento = false;
            ListaTA23 = DataAccess.Accise.GetTabelleaccise("TA23", false);
            ListaTA24 = DataAccess.Accise.GetTabelleaccise("TA24", false);
            ListaTA25C = DataAccess.Accise.GetTabelleaccise("TA25C", false);
            ListaTA25S = DataAccess.Accise.GetTabelleaccise("TA25S", false);
            Libreria.InfoPage.CambiaPage<UCAcciseContrassegni>(ListaUC, this);
            VisualizzaContrassegni();
        }
        private void RichiamoAcquisizioni()
        {
            LeggiSede();
            AcquisizioneTipoRecord = "C";
            AcquisizioneTipoRichiesta = "I";
            AcquisizioneTipoRegistro = "M";
            // With a month stored on the site, the range covers that stored month; otherwise it is
            // today only.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SedeCorrente.utifMeseAcquisizione))
            {
                // The year is read with .Value, so a stored month with no stored year throws.
                var anno = (int)SedeCorrente.utifAnnoAcquisizione.Value;
                var mese = (int)SedeCorrente.utifMeseAcquisizione.Value;
                AcquisizioneDal = new DateTime(anno, mese, 1);
                if (mese != 12)
                {
                    // Last day of the month is the day before the 1st of the next month, e.g.
                    // February 2024 gives the 29th; December is handled apart because month 13 is
                    // not a valid date.
                    var dt = new DateTime(anno, mese + 1, 1);
                    dt = dt.AddDays(-1);
                    AcquisizioneAl = new DateTime(anno, mese, dt.Day);
                }
                else
                    AcquisizioneAl = new DateTime(anno, 12, 31);
            }
            else
            {
                AcquisizioneDal = DateTime.Today;
                AcquisizioneAl = DateTime.Today;
            }
            ListaTA01 = DataAccess.Accise.GetTabelleaccise("TA01", false);
            // Only codes "I" and "C" stay in this list; TA15 drops "P" and TA17 keeps only "C" and
            // "G".
            ListaTA01 = new ObservableCollection<Tabelleaccise>(ListaTA01.Where(x => x.Codice == "I" || x.Codice == "C"));
            ListaTA03 = DataAccess.Accise.GetTabelleaccise("TA03", false);
            ListaTA05 = DataAccess.Accise.GetTabelleaccise("TA05", false);
            ListaTA06 = DataAccess.Accise.GetTabelleaccise("TA06", false);
            ListaTA07 = DataAccess.Accise.GetTabelleaccise("TA07", false);
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", false);
            ListaTA15 = new ObservableCollection<Tabelleaccise>(ListaTA15.Where(x => x.Codice != "P"));
            ListaTA16 = DataAccess.Accise.GetTabelleaccise("TA16", false);
            ListaTA17 = DataAccess.Accise.GetTabelleaccise("TA17", false);
            ListaTA17 = new ObservableCollection<Tabelleaccise>(ListaTA17.Where(x => x.Codice == "C" || x.Codice == "G"));
            ListaTA21C = DataAccess.Accise.GetTabelleaccise("TA21C", false);
            ListaTA21S = DataAccess.Accise.GetTabelleaccise("TA21S", false);
            ListaTA22 = DataAccess.Accise.GetTabelleaccise("TA22", false);
            ListaTA23 = DataAccess.Accise.GetTabelleaccise("TA23", false);
            ListaTA24 = DataAccess.Accise.GetTabelleaccise("TA24", false);
            ListaTA25C = DataAccess.Accise.GetTabelleaccise("TA25C", false);
            ListaTA25S = DataAccess.Accise.GetTabelleaccise("TA25S", false);
            ListaTA20 = DataAccess.Accise.GetTabelleaccise("TA20", false);
            // Throws if TA20 has no entry with code "1025".
            UtfArticoliAccise = ListaTA20.FirstOrDefault(x => x.Codice == "1025").Id;
            CaricaUtfArticoli();
            // Only top-level TA20 entries (no parent) are offered.
            ListaUtfArticoliAccise = new ObservableCollection<Tabelleaccise>(ListaTA20.Where(x => x.IdParent == null));
            LeggiRegistri();
            Libreria.InfoPage.CambiaPage<UCAcciseAcquisizione>(ListaUC, this);
            VisualizzaInterCharge();
        }
        private void RichiamoStampaRegistri()
        {
            LeggiSede();
            StampaRegistroTipoRegistro = "M";
            StampaRegistroTipoStampa = "P";
            StampaRegistroTipoMovimento = string.Empty;
            StampaRegistroDataStampa = DateTime.Today;
            // The default register period is the month after the stored one, e.g. 12/2023 gives
            // 1/2024; with no stored month it is the current month.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SedeCorrente.utifMeseAcquisizione))
            {
                var anno = (int)SedeCorrente.utifAnnoAcquisizione.Value;
                var mese = (int)SedeCorrente.utifMeseAcquisizione.Value;
                // AcquisizioneDal is set here too, though this page uses StampaRegistroMese and
                // StampaRegistroAnno.
                AcquisizioneDal = new DateTime(anno, mese, 1);
                if (mese != 12)
                    mese = mese + 1;
                else
                {
                    mese = 1;
                    anno = anno + 1;
                }
                StampaRegistroMese = mese;
                StampaRegistroAnno = anno;
            }
            else
            {
                StampaRegistroMese = DateTime.Today.Month;
                StampaRegistroAnno = DateTime.Today.Year;
            }
            ListaTA03 = DataAccess.Accise.GetTabelleaccise("TA03", false);
            // Unlike the other lists here, TA07 is read with true, then code "G" is dropped.
            ListaTA07 = DataAccess.Accise.GetTabelleaccise("TA07", true);
            ListaTA07 = new ObservableCollection<Tabelleaccise>(ListaTA07.Where(x => x.Codice != "G"));
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", false);
            ListaTA15 = new ObservableCollection<Tabelleaccise>(ListaTA15.Where(x => x.Codice != "P"));
            LeggiRegistri();
            StampaRegistroLeggiRegistro();
            Libreria.InfoPage.CambiaPage<UCAcciseRegistro>(ListaUC, this);
        }
        private void LeggiVuoto()
        {

        }
    }
}

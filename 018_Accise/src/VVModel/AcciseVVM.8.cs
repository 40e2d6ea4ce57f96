using Accise.DataAccess;
using Accise.Model;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;

namespace Accise.VVModel
{
    public partial class AcciseVVM: INotifyPropertyChanged
    {        
        /// <summary>
        /// Metodi
        /// </summary>        
        public void CaricaAccise(Movimentimagazzino ItemCorrente, int iddocmag)
        {
            //iddocmag--> id documento correntemente in lavorazione, ItemCorrente documento magazzino della quantita' uscita
            Documentimagazzino DocumentoCorrente = ListaDocumenti.First(x => x.Id == iddocmag);
            // Documents without an excise register produce no excise rows.
            if (String.IsNullOrEmpty(DocumentoCorrente.AcciseRegistro)) return;
            ObservableCollection<TotaliAcciseProdotti> ListaAcciseProdotti = new ObservableCollection<TotaliAcciseProdotti>();
            // With no customer/supplier on the movement, an empty record is used so the sender and
            // origin rules below still run.
            CliforCorrente = new Clifor();
            if (!ItemCorrente.IdClifor.IsNullOrZero())
            {
                CliforCorrente = provider.GetClifor(ItemCorrente.IdClifor.Value);
            }
            //Carico totale movimenti accise
            foreach (Movimentimagazzinoarticoli itema in ItemCorrente.ListaMovimentiArticoli.Where(x => x.TipoRigo != "V" && x.TipoRigo != "S" && x.TipoRigo != "I" && x.TipoRigo != "T" && x.TipoRigo != "A" && x.TipoRigo != "C"))
            {
                ArticoloMagazzino = ArchiviProvider.GetArticolo(itema.IdArticolo.Value);
                // Rows are summed per excise product code. The capacity kept is the one from the
                // first row of that product.
                var ItemProdotto = ListaAcciseProdotti.FirstOrDefault(d => d.Prodotto == ArticoloMagazzino.UtfArticolo);
                if (ItemProdotto == null)
                {
                    ItemProdotto = new TotaliAcciseProdotti();
                    ItemProdotto.Prodotto = ArticoloMagazzino.UtfArticolo;
                    ItemProdotto.Capacita = itema.utifCapacita;
                    ListaAcciseProdotti.Add(ItemProdotto);
                }
                decimal? qta = itema.Quantita;
                // A zero or missing sale coefficient leaves the quantity unchanged. Otherwise a
                // quantity of 6 with a coefficient of 2 gives 12.
                if (!ArticoloMagazzino.CoefficienteVendita.IsNullOrZero())
                {
                    qta = qta * ArticoloMagazzino.CoefficienteVendita;
                }
                //2905 kili ma quantita liquidi
                if (ItemProdotto.Prodotto.Contains("2905"))
                {
                    qta = qta * ArticoloMagazzino.PesoNetto;
                }
                // Each row is rounded before it is summed, so the total is a sum of rounded
                // values.
                qta = Libreria.FunzioniNumeriche.Arrotonda(qta.Value, (int)DGMagazzino.CifreDecimaliQuantita.Value);
                ItemProdotto.Quantita = ItemProdotto.Quantita.AggiungiValore(qta);
                ItemProdotto.ValoreAccise = ItemProdotto.ValoreAccise.AggiungiValore(itema.utifValoreAccise);
                ItemProdotto.LitriAnidri = ItemProdotto.LitriAnidri.AggiungiValore(Libreria.FunzioniNumeriche.Arrotonda(itema.utifLitriAnidri.ToDecimal(), (int)DGMagazzino.CifreDecimaliValoriAccise.Value));
                ItemProdotto.LitriIdrati = ItemProdotto.LitriIdrati.AggiungiValore(Libreria.FunzioniNumeriche.Arrotonda(itema.utifLitriIdrati.ToDecimal(), (int)DGMagazzino.CifreDecimaliValoriAccise.Value));
            }
            //InterCharge
            string TipoRegistro = ItemCorrente.utifRegistro;
            string StoccaggioTipo = ItemCorrente.utifStoccaggio;
            // When the movement belongs to another document, the register and storage type come
            // from the document being processed.
            if (ItemCorrente.IdDocumentiMagazzino != iddocmag)
            {
                TipoRegistro = DocumentoCorrente.AcciseRegistro;
                StoccaggioTipo = DocumentoCorrente.AcciseStoccaggio;
            }

            foreach (TotaliAcciseProdotti itemp in ListaAcciseProdotti)
            {
                var RigoInterCharge = new Utfintercharge();
                RigoInterCharge.IdSede = SedeCorrente.Id;
                RigoInterCharge.DataMovimento = ItemCorrente.DataDocumento;
                RigoInterCharge.TipoRecord = "C";
                RigoInterCharge.TipoRichiesta = DocumentoCorrente.AcciseTipoRichiesta;
                RigoInterCharge.TipoRegistro = TipoRegistro;
                //Codice ufficio provvisorio
                RigoInterCharge.CodiceUfficio = ItemCorrente.utifCodiceUfficio;
                RigoInterCharge.Progressivo = 1;
                RigoInterCharge.CodiceProdotto = itemp.Prodotto;
                RigoInterCharge.Quantita = itemp.Quantita;
                RigoInterCharge.LitriAnidri = itemp.LitriAnidri;
                RigoInterCharge.LitriIdrati = itemp.LitriIdrati;
                RigoInterCharge.TipoStoccaggio = StoccaggioTipo;
                // Volume and number of packages are set only for storage types other than "S". The
                // package count is the quantity rounded to a whole number.
                if (StoccaggioTipo != "S")
                {
                    RigoInterCharge.Volume = itemp.Capacita;
                    RigoInterCharge.NumeroConfezioni = (int)Libreria.FunzioniNumeriche.Arrotonda(itemp.Quantita.Value, 0);
                }
                RigoInterCharge.TipoDocumento = DocumentoCorrente.AcciseTipoDocumento;
                // Documents of type "SCF" carry no document number or date, and their sender is
                // cleared below.
                if (RigoInterCharge.TipoDocumento != "SCF")
                {
                    RigoInterCharge.NumeroDocumento = ItemCorrente.NumeroDocumento;
                    RigoInterCharge.DataDocumento = ItemCorrente.DataDocumento;
                }
                RigoInterCharge.NumeroDocumentoDAS = ItemCorrente.utifNumeroDasXE;
                // An empty country of origin defaults to "IT".
                if (String.IsNullOrEmpty(CliforCorrente.acciseStatoProvenienzaDestinazione))
                    RigoInterCharge.Provenienza = "IT";
                else
                    RigoInterCharge.Provenienza = CliforCorrente.acciseStatoProvenienzaDestinazione;                
                // The sender depends on the movement type and fiscal position. The rules below run
                // in order, and each later rule overrides the earlier ones.
                switch (DocumentoCorrente.AcciseTipoMovimento)
                {
                    case "C":
                        switch (ItemCorrente.utifPosizioneFiscale)
                        {
                            case "1":
                                // The office code substring requires the code to be at least 8
                                // characters long.
                                if (DocumentoCorrente.ResiClientiQuantita == "+") RigoInterCharge.Mittente = SedeCorrente.utifCodiceUfficio.Substring(2,6);
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                break;
                            case "2":
                                if (CliforCorrente.acciseTipoOperatore == 1) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                break;
                            case "3":
                            case "4":
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                break;
                        }
                        break;
                    case "S":
                        switch (ItemCorrente.utifPosizioneFiscale)
                        {
                            case "2":
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                if(DocumentoCorrente.AcciseTipoDocumento== "DAC") RigoInterCharge.Mittente = "CUMULATIVO";
                                break;
                            case "1":
                            case "3":
                            case "4":
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                if(DocumentoCorrente.AcciseTipoDocumento=="DSC" || DocumentoCorrente.AcciseTipoDocumento=="X-E") RigoInterCharge.Mittente = "DESTINATARI VARI";
                                break;
                        }
                        break;
                }
                if (CliforCorrente.acciseStatoProvenienzaDestinazione == "EX") RigoInterCharge.Mittente = SedeCorrente.utifCodiceUfficio;                    
                // If no rule set a sender, the tax code is used and then the VAT number.
                if (String.IsNullOrEmpty(RigoInterCharge.Mittente)) RigoInterCharge.Mittente = CliforCorrente.CodiceFiscale;
                if (String.IsNullOrEmpty(RigoInterCharge.Mittente)) RigoInterCharge.Mittente = CliforCorrente.PartitaIva;
                if (DocumentoCorrente.AcciseTipoDocumento == "SCF") RigoInterCharge.Mittente = string.Empty;
                RigoInterCharge.TipoMovimentazione = DocumentoCorrente.AcciseTipoMovimento;
                RigoInterCharge.Causale = DocumentoCorrente.AcciseCausale;
                RigoInterCharge.PosizioneFiscale = ItemCorrente.utifPosizioneFiscale;
                RigoInterCharge.Note = this.AcquisizioneNote;
                // For "NCC" documents the document notes are appended to the acquisition notes.
                if (DocumentoCorrente.AcciseTipoDocumento == "NCC") RigoInterCharge.Note += ItemCorrente.NoteDocumento;
                provider.AggiornaInterCharge(RigoInterCharge);
                ListaInterCharge.Add(RigoInterCharge);
            }
        }

        /// <summary>
        /// Rebuilds the daily totals from scratch. Rows of type "G" are deleted from storage and
        /// from the list first, so a second run never adds the same movements twice.
        /// </summary>
        void CalcoloTotaliGiornalieri()
        {
            //cancello totali giornalieri precedenti
            foreach (Utfintercharge itemt in ListaInterCharge.Where(x => x.TipoMovimentazione == "G"))
            {
                provider.CancellaInterCharge(itemt);
            }
            ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.Where(x => x.TipoMovimentazione != "G"));
            // The registers are read again here because each daily total starts from the
            // register's final litres, and this loop moves those finals forward.
            LeggiRegistri();
            // Movements are walked by register and then by progressive number, so each register's
            // running total builds up in bridator own order.
            var QueryScarichi = new ObservableCollection<Utfintercharge>(
                                ListaInterCharge.OrderBy(r => r.TipoRegistro)
                                .ThenBy(d=>d.Progressivo)
                                 );
            foreach (Utfintercharge item in QueryScarichi)
            {
                // There is one daily-total row per date, register and office code. If none exists
                // yet, the first movement of that day creates it.
                var RigoMassimale = ListaInterCharge.FirstOrDefault(x => x.DataMovimento == item.DataMovimento &&
                                                                    x.TipoRecord == "C" && x.TipoRichiesta == "I" &&
                                                                    x.TipoRegistro == item.TipoRegistro && x.CodiceUfficio == item.CodiceUfficio &&
                                                                    x.TipoMovimentazione == "G");
                var Registro = ListaRegistri.First(x => x.TipoRegistro == item.TipoRegistro);
                if (RigoMassimale == null)
                {
                    RigoMassimale = new Utfintercharge();
                    RigoMassimale.IdSede = SedeCorrente.Id;
                    RigoMassimale.DataMovimento = item.DataMovimento;
                    RigoMassimale.TipoRecord = "C";
                    RigoMassimale.TipoRichiesta = "I";
                    RigoMassimale.TipoRegistro = item.TipoRegistro;
                    RigoMassimale.CodiceUfficio = item.CodiceUfficio;
                    // A progressive of 9999 sorts the daily total after that day's movements,
                    // which are saved with progressive 1, when the list is ordered by date and
                    // progressive.
                    RigoMassimale.Progressivo = 9999;
                    // The new daily row opens at the register's current final litres, so it shows
                    // the balance after the day and not just the day's change.
                    RigoMassimale.LitriAnidri = Registro.LitriAnidriFinali;
                    RigoMassimale.LitriIdrati = Registro.LitriIdratiFinali;
                    RigoMassimale.TipoMovimentazione = "G";
                    RigoMassimale.Note = item.Note;
                    ListaInterCharge.Add(RigoMassimale);
                }
                //Scarico
                int Tipo = 1;
                // Unloads ("S") subtract and every other movement type adds. For example, a final
                // of 100 with a load of 20 and an unload of 5 gives 115.
                if (item.TipoMovimentazione == "S") Tipo = -1;

                RigoMassimale.LitriAnidri = RigoMassimale.LitriAnidri.AggiungiValore(item.LitriAnidri * Tipo);
                RigoMassimale.LitriIdrati = RigoMassimale.LitriIdrati.AggiungiValore(item.LitriIdrati * Tipo);
                // The register finals move together with the daily row, so the next date's row
                // opens from this running balance.
                Registro.LitriAnidriFinali = Registro.LitriAnidriFinali.AggiungiValore(item.LitriAnidri * Tipo);
                Registro.LitriIdratiFinali = Registro.LitriIdratiFinali.AggiungiValore(item.LitriIdrati * Tipo);
                provider.AggiornaInterCharge(RigoMassimale);
            }
            // The list is sorted by date and then progressive for display, which puts each daily
            // total last within bridator day.
            ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x => x.DataMovimento).ThenBy(p=>p.Progressivo));
        }

        public void StampaRegistro()
        {
            if (ListaRegistriAnno.FirstOrDefault(x => x.Esercizio == StampaRegistroAnno) == null)
            {
                System.Windows.MessageBox.Show("Mancano dati annuali del registro", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            MessageBoxResult Risposta = System.Windows.MessageBox.Show("Confermi la stampa del registro?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (Risposta == MessageBoxResult.No) return;
            DateTime DataIniziale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, 1);
            DateTime DataFinale = DateTime.Today;
            // December is handled apart because month + 1 would be 13. Other months take the day
            // before the 1st of the next month, so February 2024 ends on the 29th.
            if (this.StampaRegistroMese == 12) DataFinale = new DateTime(this.StampaRegistroAnno, 12, 31);
            else DataFinale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese + 1, 1).AddDays(-1).Day);
            string TipoRegistro = "C";
            // The stamp register ("Z") is read with the value "G" and every other register with
            // "C".
            if(this.StampaRegistroTipoRegistro=="Z") TipoRegistro= "G";
            //InterCharge            
            ListaInterCharge = provider.LeggiInterCharge(SedeCorrente.Id, TipoRegistro, "I", StampaRegistroTipoRegistro, DataIniziale, DataFinale);
            // With no movement type chosen, the daily totals ("G") are left out so only real
            // movements are printed.
            if (!String.IsNullOrEmpty(StampaRegistroTipoMovimento)) ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.Where(x => x.TipoMovimentazione == StampaRegistroTipoMovimento));
            else ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.Where(x => x.TipoMovimentazione != "G"));
            ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x=>x.Progressivo));
            List<ParametriReport> Parametri = new List<ParametriReport>();
            Parametri.Add(new ParametriReport() { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            Parametri.Add(new ParametriReport() { Nome = "IntestazioneRegistro", Valore = "DEPOSITI COMMERCIALI SETTORE DELL'ALCOLE E DELLE BEVANDE ALCOLICHE" });
            Parametri.Add(new ParametriReport() { Nome = "DataStampa", Valore = StampaRegistroDataStampa.ToShortDateString() });
            Parametri.Add(new ParametriReport() { Nome = "Registro", Valore = RegistroCorrente.DescrizioneRegistro });
            Parametri.Add(new ParametriReport() { Nome = "Ufficio", Valore = ListaTA03.First(x => x.Codice == SedeCorrente.utifCodiceUfficio).Descrizione });
            Parametri.Add(new ParametriReport() { Nome = "CodiceUfficio", Valore = SedeCorrente.utifCodiceUfficio });
            Parametri.Add(new ParametriReport() { Nome = "ProtocolloRegistro", Valore = ListaRegistriAnno.First(x=>x.Esercizio==this.StampaRegistroAnno).ProtocolloRegistro });
            Parametri.Add(new ParametriReport() { Nome = "AnnoRegistro", Valore = ListaRegistriAnno.First(x => x.Esercizio == this.StampaRegistroAnno).AnnoRegistro.ToString("0000") });
            Parametri.Add(new ParametriReport() { Nome = "CodiceAccisa", Valore = SedeCorrente.utifCodiceAccise });
            Parametri.Add(new ParametriReport() { Nome = "RiportoAnidri", Valore = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriAnidriFinali).ToString() });
            Parametri.Add(new ParametriReport() { Nome = "RiportoIdrati", Valore = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriIdratiFinali).ToString() });
            Parametri.Add(new ParametriReport() { Nome = "PaginaIniziale", Valore = (Libreria.FunzioniNumeriche.ToInt(RegistroCorrente.UltimoPagina) + 1).ToString() });
            decimal TotaleAnidri = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriAnidriFinali);
            decimal TotaleIdrati = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriIdratiFinali);
            // This builds running totals from the carried-over finals. Each row stores the balance
            // before it and after it. Starting from 100, a load of 20 gives 100 then 120, and a
            // following unload of 5 gives 120 then 115.
            int MovimentoDaSottrarre = 1;
            if (StampaRegistroTipoRegistro != "Z")
            {
                foreach (Utfintercharge item in ListaInterCharge)
                {
                    item.TotaleAnidriPrecedente = TotaleAnidri;
                    item.TotaleIdratiPrecedente = TotaleIdrati;
                    MovimentoDaSottrarre = 1;
                    if (item.TipoMovimentazione == "S") MovimentoDaSottrarre = -1;
                    TotaleAnidri = TotaleAnidri + Libreria.FunzioniNumeriche.ToDecimal(item.LitriAnidri * MovimentoDaSottrarre);
                    TotaleIdrati = TotaleIdrati + Libreria.FunzioniNumeriche.ToDecimal(item.LitriIdrati * MovimentoDaSottrarre);
                    item.TotaleAnidri = TotaleAnidri;
                    item.TotaleIdrati = TotaleIdrati;
                }
            }
            else
            {
                //ordino contrassegni prima di stampare
                foreach (Utfintercharge item in ListaInterCharge)
                {
                    item.GruppoContrassegno = $"{item.TipoContrassegno}{item.TaglioContrassegno}";
                }
                ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x => x.GruppoContrassegno).ThenBy(d => d.DataMovimento).ThenBy(c => c.Causale));
            }
            int PaginaStampata = 0;
            string NomeXMLRegistro = "AcciseRegistroMovimenti.rdlc";
            if (StampaRegistroTipoRegistro == "Z") NomeXMLRegistro = "AcciseRegistroContrassegni.rdlc";
            var Report = new Main.ElsatixRepo("Accise", ListaInterCharge, NomeXMLRegistro, Parametri);            
            if (StampaRegistroTipoStampa == "D")
                Report.ShowDialog(ref PaginaStampata);
            else
                Report.Show();
            // Only a final print ("D") advances the register. A preview leaves pages, date and
            // totals unchanged.
            if (StampaRegistroTipoStampa == "D")
            {
                // The printed pages are added to the previous last page. For example, 12 pages
                // after page 40 gives 52, and the next print starts at 53.
                PaginaStampata = PaginaStampata + Libreria.FunzioniNumeriche.ToInt(RegistroCorrente.UltimoPagina);
                Utfintercharge ultimo = ListaInterCharge.Last();
                RegistroCorrente.UltimoPagina = PaginaStampata;
                RegistroCorrente.UltimaData = DataFinale;
                // For the movement register, the last row's running totals and progressive become
                // the carry-over for the next print. The stamp register only updates pages and
                // date.
                if (StampaRegistroTipoRegistro != "Z")
                {
                    RegistroCorrente.LitriAnidriFinali = ultimo.TotaleAnidri;
                    RegistroCorrente.LitriIdratiFinali = ultimo.TotaleIdrati;
                    RegistroCorrente.UltimoRiga = ultimo.Progressivo;
                }
                provider.AggiornaRegistro(RegistroCorrente);
            }
        }

        public void StampaRegistroLeggiRegistro()
        {
            RegistroCorrente = this.ListaRegistri.First(x => x.TipoRegistro == this.StampaRegistroTipoRegistro);
            this.ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);
        }

        /// <summary>
        /// Unlocking sets the last printed date back to the day before the chosen month, so that
        /// month can be printed again. Litres and pages are not rolled back, which is why the user
        /// is asked to restore the previous month's totals by hand.
        /// </summary>
        public void SbloccaRegistro()
        {
            MessageBoxResult Risposta = System.Windows.MessageBox.Show("Confermi il sblocco del registro?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (Risposta == MessageBoxResult.No) return;
            DateTime DataIniziale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, 1);
            DateTime DataFinale = DateTime.Today;
            if (this.StampaRegistroMese == 12) DataFinale = new DateTime(this.StampaRegistroAnno, 12, 31);
            else DataFinale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese + 1, 1).AddDays(-1).Day);
            RegistroCorrente.UltimaData = DataIniziale.AddDays(-1);
            provider.AggiornaRegistro(RegistroCorrente);
            System.Windows.MessageBox.Show("Aggiornare i valori totali del mese precedente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }    
}

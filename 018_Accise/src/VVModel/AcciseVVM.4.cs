using Accise.DataAccess;
using Accise.Model;
using Controlli;
using Libreria;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {
        // ******************************************
        // ** controlli
        // ******************************************

        // treeview
        private void treenodi(TreeViewItem li, int idparent)
        {
            // Child nodes are added in Id order, and each node is filled with bridator own subtree
            // before it is attached. Cycles in IdParent would cause endless recursion.
            var listanodi = TabellaAccise.Where(x => x.IdParent == idparent).OrderBy(o => o.Id);
            foreach (var nodo in listanodi)
            {
                var atrib = new TreeViewItem();
                atrib.Name = "Tree" + nodo.Id.ToString();
                atrib.Header = nodo.Descrizione;
                atrib.IsExpanded = true;
                this.treenodi(atrib, nodo.Id);
                li.Items.Add(atrib);
            }
        }

        // ******************************************
        // ** AZIENDA / SEDE PAGE
        // ******************************************
        public void ModificaSede(Aziendesedi? sede)
        {
            if (sede == null) return;

            SedeCorrente = ListaSedi.FirstOrDefault(x => x.Id == sede.Id);
            if (SedeCorrente == null) return;

            // The parameter table is read with the key "UTFSEDE " (with a trailing space) but
            // written with "UTFSEDE" in AggiornaSede. The site row is matched by bridator Id padded to
            // six digits, for example Id 42 becomes "000042".
            SedeValori = Libreria.TabellaParametri.LetturaTabella<ValoriSede>("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
            // imposto se mancante
            if (SedeValori == null)
            {
                SedeValori = new ValoriSede();
                SedeValori.Codice = SedeCorrente.Id.ToString("000000");
            }

            swSede = true;
            UCAA.txtCodiceUtente.Focus();
        }
        public void AggiornaSede()
        {
            // swSede is set only by ModificaSede, so saving does nothing unless a site was first
            // opened for editing.
            if (!swSede) return;

            provider.AggiornaSede(SedeCorrente);
            // The site record and bridator parameter row are saved as two separate writes. If the
            // second write fails, the site has already been saved.
            Libreria.TabellaParametri.AggiornaTabella(SedeValori, "UTFSEDE");

            // imposti di partenza
            SedeValori = new ValoriSede();
            swSede = false;
        }
        private void LeggiSede()
        {
            ListaSedi = provider.LeggiSedi();
            SedeCorrente = ListaSedi.FirstOrDefault();
            // This assumes ListaSedi is not empty. With no sites, SedeCorrente is null and reading
            // bridator Id throws.
            SedeValori = Libreria.TabellaParametri.LetturaTabella<ValoriSede>("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
            // imposto se mancante
            if (SedeValori == null)
            {
                SedeValori = new ValoriSede();
                SedeValori.Codice = SedeCorrente.Id.ToString("000000");
            }
        }

        // ******************************************
        // ** REGISTRI PAGE
        // ******************************************
        public void NuovoRegistro()
        {
            RegistroCorrente = new Acciseregistri();
            ListaRegistriAnno = new ObservableCollection<Acciseregistrianno>();
            swRegistro = true;
            UCAR.cmbRegistro.Focus();
        }
        public void AggiornaRegistro()
        {
            if (!swRegistro) return;
            // A register without a type is not saved, and swRegistro stays set so the user can
            // complete it.
            if (string.IsNullOrEmpty(RegistroCorrente.TipoRegistro)) return;

            provider.AggiornaRegistro(RegistroCorrente);

            swRegistro = false;
            RegistroCorrente = new Acciseregistri();

            LeggiRegistri();
        }
        public void ModificaRegistro(Acciseregistri? registro)
        {
            if (registro == null) return;

            RegistroCorrente = ListaRegistri.FirstOrDefault(x => x.Id == registro.Id);
            if (RegistroCorrente == null) return;

            swRegistro = true;
            ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);

            UCAR.cmbRegistro.Focus();
        }
        public void CancellaRegistro()
        {

            if (RegistroCorrente == null) return;
            if (!swRegistro) return;
            // A register that was never saved (Id 0) has nothing in the database to delete.
            if (RegistroCorrente.Id == 0) return;

            var result = MessageBox.Show("Confermi la cancellazione del registro?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;

            provider.CancellaRegistro(RegistroCorrente);

            swRegistro = false;
            RegistroCorrente = new Acciseregistri();
            ListaRegistriAnno = new ObservableCollection<Acciseregistrianno>();

            LeggiRegistri();
        }
        public void NuovoRegistroAnno()
        {
            // Yearly entries belong to a saved register, so a new one needs the parent Id to exist
            // first.
            if (RegistroCorrente == null || RegistroCorrente.Id == 0) return;

            RegistroAnnoCorrente = new Acciseregistrianno();
            RegistroAnnoCorrente.IdAcciseRegistro = RegistroCorrente.Id;
            swRegistroAnno = true;
            // The yearly list is cleared while a new entry is being edited. It is read again once
            // the entry is saved or deleted.
            ListaRegistriAnno = new ObservableCollection<Acciseregistrianno>();

            UCAR.txtEsercizio.Focus();
        }
        public void AggiornaRegistroAnno()
        {
            if (!swRegistroAnno) return;
            // Esercizio, ProtocolloRegistro and AnnoRegistro are all required. If any is zero or
            // empty, nothing is saved and the edit stays open.
            if (RegistroAnnoCorrente.Esercizio == 0 || string.IsNullOrEmpty(RegistroAnnoCorrente.ProtocolloRegistro) || RegistroAnnoCorrente.AnnoRegistro == 0) return;

            provider.AggiornaRegistroAnno(RegistroAnnoCorrente);

            swRegistroAnno = false;
            RegistroAnnoCorrente = new Acciseregistrianno();
            ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);
        }
        public void ModificaRegistroAnno(Acciseregistrianno? registroanno)
        {
            if (registroanno == null) return;

            RegistroAnnoCorrente = ListaRegistriAnno.FirstOrDefault(x => x.Id == registroanno.Id);
            if (RegistroAnnoCorrente == null) return;

            swRegistroAnno = true;

            UCAR.txtEsercizio.Focus();
        }
        public void CancellaRegistroAnno()
        {

            if (RegistroAnnoCorrente == null) return;
            if (!swRegistroAnno) return;
            if (RegistroAnnoCorrente.Id == 0) return;

            var result = MessageBox.Show("Confermi la cancellazione del registro/esercizio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;

            provider.CancellaRegistroAnno(RegistroAnnoCorrente);

            swRegistroAnno = false;
            RegistroAnnoCorrente = new Acciseregistrianno();
            ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);
        }
        private void LeggiRegistri()
        {
            ListaRegistri = provider.LeggiRegistri();
            foreach (var item in ListaRegistri)
                if (ListaTA15.FirstOrDefault(x => x.Codice == item.TipoRegistro) != null) item.DescrizioneRegistro = ListaTA15.First(x => x.Codice == item.TipoRegistro).Descrizione;
        }
        public void CaricaEsistenza()
        {
            // prendo l'anno del registro
            var regsitro = ListaRegistri.FirstOrDefault(x => x.TipoRegistro == TipoRegistro);

            // The list starts empty, so an unknown register type shows no stock rather than the
            // previous register's stock.
            ListaEsistenze = new ObservableCollection<AcciseGiacenze>();

            if (regsitro != null)
                ListaEsistenze = LibreriaMagazzino.DataAccess.Accise.GiacenzeAccise(regsitro.DataValoriIniziali, TipoRegistro);
        }

        // ******************************************
        // ** LAVORAZIONE PAGE
        // ******************************************
        public void LavorazioneCrea()
        {
            // devo avere documento sia di carico che di scarico
            if (LavorazioneDocumento == null)
            {
                MessageBox.Show("Inserire il tipo documenti", InfoGlobali.TitoloMessaggio,MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (LavorazioneMateriaPrima == null)
            {
                MessageBox.Show("Inserire deposito materia prima", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (LavorazioneSemilavorati == null)
            {
                MessageBox.Show("Inserire deposito semilavorati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ArticoloAlcol == null || ArticoloAlcol.Id == 0)
            {
                MessageBox.Show("Manca articolo alcole", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The header has to exist before the line is added. The item is loaded first because
            // CreaRigoMovimento works on ArticoloMagazzino.
            CreaTestataMovimento(LavorazioneDocumento, LavorazioneData, LavorazioneMateriaPrima, LavorazioneSemilavorati);

            ArticoloMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ArticoloAlcol.Id);

            CreaRigoMovimento(LavorazioneDocumento, 1, LavorazioneQuantita, LavorazioneGradazione, null, null);

            // The document total is computed only after the line exists, so it includes the line's
            // value.
            CalcoloTotaleDocumento(LavorazioneDocumento);

            MessageBox.Show("Fine creazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {
            // There is no customer, price list or discount in this pricing request. The price
            // comes from the warehouse cost figures of giacenza, in the order set by the document.
            // IdArticolo and Quantita must not be null.
            var prezzi = new CalcoloPrezzi
            {
                IdCliente = 0,
                Listino = null,
                IdArticolo = movimentoarticolo.IdArticolo.Value,
                DataDocumento = movimento.DataDocumento,
                Quantita = movimentoarticolo.Quantita.Value,
                IdCategoria = null,
                IdProduttore = null,
                IdUnitaMisura = 0,
                CostoUltimo = giacenza.CostoUltimo,
                CostoMedio = giacenza.CarichiMedia,
                CostoMedioInterno = giacenza.CarichiPassaggiMedia,
                CostoMedioIniziale = giacenza.InizialeMedia,
                CostoMedioPonderato = giacenza.Cmp,
                TipoCalcolo = string.Empty,
                Prezzo = 0,
                Sconto01 = null,
                Sconto02 = null,
                Sconto03 = null,
                ScontoImporto = null,
                QuantitaPromozione = 0,
                QuantitaSconto = 0,
                TipoSconto = null,
                OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo
            };

            // calcolo prezzo di listino fornitore
            prezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(prezzi, DGMagazzino);

            // scorporo iva se necessario
            if (prezzi.swPrezzoIvato == true)
            {
                if (documentomagazzinocorrente.swPrezzoIvato != true)
                    prezzi.Prezzo = prezzi.Prezzo - Varie.CalcoloImposta(prezzi.Prezzo, movimentoarticolo.CodiceIva, true);
            }
            else if (documentomagazzinocorrente.swPrezzoIvato == true)
                prezzi.Prezzo = prezzi.Prezzo - Varie.CalcoloImposta(prezzi.Prezzo, movimentoarticolo.CodiceIva, false);

            // assegno il costo riga
            movimentoarticolo.PrezzoUnitarioImputato = prezzi.Prezzo;
            // Discounts are copied from the pricing result, so any left by an earlier calculation
            // are replaced.
            movimentoarticolo.Sconto01 = prezzi.Sconto01;
            movimentoarticolo.Sconto02 = prezzi.Sconto02;
            movimentoarticolo.Sconto03 = prezzi.Sconto03;
            movimentoarticolo.ScontoImporto = prezzi.ScontoImporto;
        }

        // ******************************************
        // ** PRODUZIONE PAGE
        // ******************************************
        public void CaricaProduzione()
        {
            // The site parameters are read again on every load, so the grid uses the values saved
            // last rather than those cached when the page opened.
            SedeValori = Libreria.TabellaParametri.LetturaTabella<ValoriSede>("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
            // imposto se mancante
            if (SedeValori == null)
            {
                SedeValori = new ValoriSede();
                SedeValori.Codice = SedeCorrente.Id.ToString("000000");
            }
            // The same date is passed as both start and end, so only the single day ProduzioneData
            // is loaded, filtered by the tax-stamp flag.
            ListaProduzione = provider.LeggiProduzione(SedeCorrente.Id, ProduzioneData, ProduzioneData, ProduzioneswContrassegni);

            // Redraws the grid heading and rows for the list just loaded.
            VisualizzaGriglia("T", 20, this.UCAP.stackIntesta, this.UCAP.stackGriglia);
        }
        public void AggiornaProduzione()
        {
            if (ListaProduzione is not null)
                provider.AggiornaProduzione(ListaProduzione);
        }
        public void CancellaProduzione()
        {
            var result = MessageBox.Show("Conferma la cancellazione della produzione ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;

            // There is no null check here, unlike AggiornaProduzione, so the whole loaded list is
            // passed for deletion as it is.
            provider.CancellaProduzione(ListaProduzione);

            // aggiorno lista
            CaricaProduzione();

            MessageBox.Show("Fine cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        public void CambioDataProduzione()
        {
            InputBox box = new InputBox("Nuova data", TipoTexbox.Data);
            box.ShowDialog();
            // If the dialog returns an empty value, nothing changes. A non-empty value that is not
            // a date makes Convert.ToDateTime throw, and that happens after the confirmation.
            if (!string.IsNullOrEmpty(box.Valore.ToString()))
            {
                var result = MessageBox.Show("Confermi il cambio data?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
                if (result == MessageBoxResult.No) return;

                DateTime val = Convert.ToDateTime(box.Valore.ToString());
                // vedo se esiste già una produzione
                var ricerca = provider.LeggiProduzione(SedeCorrente.Id, val, val, ProduzioneswContrassegni);
                // A production already recorded on the target date is deleted before the current
                // rows are moved onto it, so the date ends up holding only the moved rows.
                // Choosing the date already loaded therefore deletes the current rows in the
                // database before they are saved again from ListaProduzione.
                provider.CancellaProduzione(ricerca);
                // aggiorno la data
                foreach (var item in ListaProduzione)
                {
                    item.DataProduzione = val;
                }

                provider.AggiornaProduzione(ListaProduzione);

                // ProduzioneData moves to the new date only after saving, so the page then refers
                // to the day the rows now belong to.
                ProduzioneData = val;
            }
        }
        internal ObservableCollection<Utfproduzione> LeggiCalendario(DateTime datainizio, DateTime datafine)
        {
            return provider.LeggiProduzione(SedeCorrente.Id, datainizio, datafine, ProduzioneswContrassegni); 
        }
        public void ScaricoProduzione()
        {
            // carico da scaricare
            ProduzioneLavorazione = ListaDocumenti.FirstOrDefault(x => x.Codice == "LAV");
            ProduzioneLavorazioneDal = ProduzioneData;
            ProduzioneLavorazioneAl = ProduzioneData;
            // The alcohol strength and volume fields start empty for each new discharge.
            ProduzioneLavorazioneGrado01 = null;
            ProduzioneLavorazioneIdrati01 = null;
            ProduzioneLavorazioneAnidri01 = null;
            ProduzioneLavorazioneGrado02 = null;
            ProduzioneLavorazioneIdrati02 = null;
            ProduzioneLavorazioneAnidri02 = null;
            ProduzioneProduzioneData = ProduzioneData;
            // A discharge always starts in tax-stamp mode with the average strength.
            ProduzioneProduzioneswContrassegni = true;
            ProduzioneProduzioneswGradoMedio = true;
            ProduzioneScaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILS");
            ProduzioneScaricoDiluizioneData = ProduzioneData;
            ProduzioneCaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILC");
            ProduzioneCaricoDiluizioneData = ProduzioneData;
            ProduzioneScaricoSemilavorati = ListaDocumenti.FirstOrDefault(x => x.Codice == "SSEM");
            ProduzioneScaricoSemilavoratiData = ProduzioneData;
            ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PFC");
            ProduzioneCaricoProdottiFinitiData= ProduzioneData;

            // carico distillati
            InfoPage.VediPage<UCAcciseProduzioneScarico>(ListaUC, this);

            CaricaLavorazione();
        }
        public void ScaricoContrassegno()
        {
            // With tax stamps, the dilution documents are used and share the date of the
            // semi-finished discharge, and finished goods are loaded with "PFC". Without tax
            // stamps, the dilution steps are cleared and "PF" is used.
            if (ProduzioneProduzioneswContrassegni)
            {
                ProduzioneScaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILS");
                ProduzioneScaricoDiluizioneData = ProduzioneScaricoSemilavoratiData;
                ProduzioneCaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILC");
                ProduzioneCaricoDiluizioneData = ProduzioneScaricoSemilavoratiData;
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PFC");
            }
            else
            {
                ProduzioneScaricoDiluizione = null;
                ProduzioneScaricoDiluizioneData = null;
                ProduzioneCaricoDiluizione = null;
                ProduzioneCaricoDiluizioneData = null;
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PF");
            }

            // Reloads the production to discharge, so the list matches the mode just chosen.
            LeggiProduzioneScarico();
        }
    }
}

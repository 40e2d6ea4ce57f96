/*
 * Manages a customer's electronic-invoicing accounts (FE) and their yearly document allotments
 * (FEAnno), which are stored through the WSAttivazioni SOAP service; it also holds two fee
 * routines and a usage report. LetturaFE fills ListaFE for the current customer's licence. NuovoFE
 * and ModificaFE set the shared FE and refill ListaFEAnno, and AggiornaFE or CancellaFE then save
 * or delete it. The year methods act on the shared FEAnno and need an FE that is already saved,
 * because rows link to it by IdFE. Each save sends every field to a Put call, which returns the
 * new Id. OccupazioneFEEI joins service data with local customers into a report, clcRivalutazione
 * raises fee amounts by a percentage, and ClcImportoCanone totals the fees currently in effect.
 */
using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using Controlli;
using Libreria;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds the usage report for the year in EsercizioFE. It reads all accounts and yearly
        /// rows from the service and the internal customers from the provider, filters each list,
        /// and joins customer to account to yearly row. Live counters are read per company code,
        /// and only rows with some activity reach the sorted report.
        /// </summary>
        internal void OccupazioneFEEI()
        {
            WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<WSAttivazioni.FE> listafe = new ObservableCollection<WSAttivazioni.FE>(ws.GetListaFE());
            ObservableCollection<WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(ws.GetListaFEAnnoEI());
            ObservableCollection<ClientiInterno.Model.StampaFE> listacliinter = provider.GetClientiFE(this);


            FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider feprovider = new FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider();
            FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM feVVM = new FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM(feprovider);
            // Accounts whose description contains the marker text are left out of the join
            // entirely.
            listafe = new ObservableCollection<WSAttivazioni.FE>(listafe.Where(x => x.Descrizione.Contains("DALRILIX") == false));
            // Yearly rows are narrowed in four passes: the chosen year, a two-character portal, no
            // "PA" in it and no dot, so only two-letter portal codes other than PA remain.
            listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(listafeanno.Where(x => x.Esercizio == EsercizioFE));
            listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(listafeanno.Where(x => x.Portale.Length == 2));
            listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(listafeanno.Where(x => x.Portale.Contains("PA") == false));
            listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(listafeanno.Where(x => x.Portale.Contains(".") == false));
            // Customers whose status is exactly "3. Disdetto" are dropped before matching.
            listacliinter = new ObservableCollection<ClientiInterno.Model.StampaFE>(listacliinter.Where(x => x.MacroStato != "3. Disdetto"));

            ObservableCollection<ClientiInterno.Model.StampaFE> listastampafearcord = new ObservableCollection<StampaFE>();
            foreach (ClientiInterno.Model.StampaFE cliente in listacliinter)
            {
                // An account belongs to a customer when the first seven characters of bridator
                // description, read as a number, equal the customer code read as a number, so
                // "0001234..." matches code "1234". A description shorter than seven characters,
                // or not numeric there, makes Parse throw and ends the whole report.
                foreach (WSAttivazioni.FE clienteattivo in listafe.Where(x => double.Parse(x.Descrizione.Substring(0,7)) == double.Parse(cliente.CodiceAzienda)))
                {
                    foreach (WSAttivazioni.FEAnno itemfea in listafeanno.Where(x => x.IdFE == clienteattivo.Id))
                    {
                        // A company code gets at most one report row. The check runs against rows
                        // already produced, and a row is added only when its counters are
                        // non-zero, so a code whose first yearly row shows no activity is read
                        // again if it appears in a later yearly row.
                        ClientiInterno.Model.StampaFE tmp = listastampafearcord.FirstOrDefault(x => x.CodiceAzienda == itemfea.CodiceAzienda);
                        //Aggiorno la Lista delle aziende perche avendo una azienda presente
                        //potrebbe avere più posizioni configurate..
                        //andiamo a vedere se quel codice azienda è già stato lavorato..
                        if (tmp == null)
                        {
                            //andà che abbiamo trovato il Cliente
                            feVVM.FEAnno = new WSAttivazioni.FEAnno();
                            GestioneDB.CopiaProprieta(itemfea, feVVM.FEAnno);
                            // LeggiContatori receives the yearly row's portal credentials and
                            // company code together with the customer's VAT number. A null result
                            // or all-zero counters adds nothing.
                            FatturazioneElettronica.Model.StatisticheFE stf = feVVM.LeggiContatori(itemfea.Portale, itemfea.Username, itemfea.PasswordSito, itemfea.CodiceAzienda, cliente.PartitaIva, this.EsercizioFE, itemfea.NumeroDocumenti, itemfea.swSoloXml);
                            if (stf != null)
                            {
                                if (stf.DocumentiAttivi != 0 || stf.DocumentiPassivi != 0)
                                {
                                    ClientiInterno.Model.StampaFE itemStampaCli = new StampaFE();
                                    GestioneDB.CopiaProprieta(cliente, itemStampaCli);
                                    itemStampaCli.CodiceAzienda = itemfea.CodiceAzienda;
                                    // The label has the form code, licence and account description
                                    // joined by " - ", for example "C01 - 12 - 0001234 Name". The
                                    // report is sorted on this label.
                                    itemStampaCli.Cliente = itemfea.CodiceAzienda + " - " + clienteattivo.LicenzaUso.ToString() + " - " + clienteattivo.Descrizione;
                                    itemStampaCli.Esercizio = itemfea.Esercizio;
                                    itemStampaCli.LicenzaUso = cliente.LicenzaUso;

                                    itemStampaCli.NumeroDocumenti = itemfea.NumeroDocumenti;
                                    itemStampaCli.NumeroDocumentiPortale = stf.DocumentiAcquistati;
                                    itemStampaCli.NumeroDocumentiUtilizzati = stf.DocumentiAttivi;
                                    itemStampaCli.NumeroDocumentiResidui = stf.DocumentiPassivi;
                                    itemStampaCli.Portale = clienteattivo.Portale;
                                    listastampafearcord.Add(itemStampaCli);
                                }
                            }
                        }
                    }
                }
            }
            ObservableCollection<ClientiInterno.Model.StampaFE> listsorted = new ObservableCollection<ClientiInterno.Model.StampaFE>(listastampafearcord.OrderBy(it => it.Cliente));

            List<ParametriReport> listaparmetriReport = new List<ParametriReport>();
            // The report window gets an empty parameter list. All shown data comes from the sorted
            // rows and the named rdlc layout.
            ElsatixRepo reportwind = new ElsatixRepo("ClientiInterno", listsorted, "ClientiInternoFeUtilizzo.rdlc", listaparmetriReport);
            reportwind.Show();
        }
        /// <summary>
        /// Maps a document bundle size to its price, for example 2500 gives 264 and 15000 gives
        /// 959.4. Any size not in the table, including sizes between the listed ones, returns 0.
        /// </summary>
        private decimal costoai(Int32 nrdoc)
        {
            switch (nrdoc)
            {
                case 100: return 24;
                case 500: return 84;
                case 1000: return 132;
                case 2500: return 264;
                case 5000: return 372;
                case 7500: return 540;
                case 10000: return 660;
                case 15000: return 959.4m;
                case 20000: return 1200;
                case 35000: return 2041.2m;
                case 50000: return 2760;
                case 75000: return 3717;
                case 100000: return 4800;
            }
            return 0;
        }
        internal void clcRivalutazione()
        {
            // The name nGiorni aside, this value is only the divisor that turns
            // PercentualeRivalutazione from a percent into a fraction.
            int nGiorni = 100;
            AnnoRivalutazione = DateTime.Today.Year;
            // These defaults are set before the dialog opens, and the dialog receives this view
            // model.
            PercentualeRivalutazione = (decimal)8.6;
            WPFClientiInternoRivalutazione vRival = new WPFClientiInternoRivalutazione(this);
            vRival.ShowDialog();
            // The run goes ahead when the dialog closes with no result or with a true result, and
            // a second Yes/No confirmation follows. The log entry is written only after that
            // confirmation.
            if (vRival.DialogResult == null || vRival.DialogResult.Value)//Premuto il tasto Conferma
            {
                if (MessageBox.Show("Confermi il calcolo della rivalutazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                        MessageBoxResult.No) == MessageBoxResult.No) return;
                Varie.RegistraLogOperazione("rivalutazione", "Operazione effettuata dal terminale " + Environment.MachineName);
                Boolean AllineaCliente = true;
                foreach (ClientiInterno.Model.ClientiInterno item in ListaClientiInterno)
                {
                    AllineaCliente = true;
                    // A customer is skipped when the contract is blocked, when bridator
                    // index-adjustment year is earlier than the target year, or when the contract
                    // has expired before that year.
                    if (item.ContrattoBloccato == true) AllineaCliente = false;
                    if (item.AnnoVariazioneIstat < AnnoRivalutazione) AllineaCliente = false;
                    if (FunzioniNumeriche.IsNullOrZero(item.DataScadenzaContratto) == false && item.DataScadenzaContratto.Value.Year < AnnoRivalutazione) AllineaCliente = false;

                    if (AllineaCliente == false) continue;

                    // ListaProdottiInterno and ListaProdottiCanoni are view-model properties
                    // overwritten for every customer and product, so after the run they hold the
                    // last processed lists, not the selected customer's.
                    ListaProdottiInterno = provider.GetProdottiInterno(item.Id);
                    foreach (Prodottiinterno itemp in ListaProdottiInterno)
                    {
                        ListaProdottiCanoni = provider.GetProdottiCanoni(itemp.Id);

                        foreach (Prodotticanoni itemq in ListaProdottiCanoni)
                        {

                            // A fee is raised only if it started in a year before the target year
                            // and its product has no expiry date or expires in the target year or
                            // later. A fee starting in the target year itself is left unchanged.
                            if (itemq.Decorrenza.Year < AnnoRivalutazione
                                && (FunzioniNumeriche.IsNullOrZero(itemp.DataScadenza) || itemp.DataScadenza.Value.Year >= AnnoRivalutazione))
                            {
                                if (FunzioniNumeriche.IsNullOrZero(itemq.Importo) == false)
                                {
                                    // Example at 8.6: an amount of 300 gives 300 * 8.6 / 100 =
                                    // 25.80. The new amount is 325.80, which is then rounded to
                                    // whole units, 326. Each fee is saved on bridator own, so an
                                    // interruption leaves earlier fees already raised.
                                    decimal importorival = FunzioniNumeriche.Arrotonda(((itemq.Importo * (this.PercentualeRivalutazione)) / nGiorni).Value, 2);
                                    itemq.Importo = FunzioniNumeriche.AggiungiValore(itemq.Importo, importorival);
                                    itemq.Importo = FunzioniNumeriche.Arrotonda(itemq.Importo.Value, 0);
                                    provider.AggiornaCanoni(itemq);
                                }
                            }
                        }
                    }

                }

                MessageBox.Show("Fine Rivalutazione");
            }

        }
        /// <summary>
        /// Recomputes TotaleQuota from the products already loaded in ListaProdottiInterno. It
        /// adds, for each product, the single fee in effect today less its discount. The total
        /// starts at zero, so a customer with no products yields 0.
        /// </summary>
        internal void ClcImportoCanone()
        {
            TotaleQuota = 0;
            foreach (Prodottiinterno itemp in ListaProdottiInterno)
            {
                // By C# precedence this reads as "demo, or (has an expiry date and it is today or
                // earlier)". Demo products and expired products are skipped, while a product
                // without an expiry date is kept.
                if (itemp.Dimostrativo == true || FunzioniNumeriche.IsNullOrZero(itemp.DataScadenza) == false
                    && itemp.DataScadenza <= DateTime.Today) continue;

                ObservableCollection<Prodotticanoni> listaprodottiCanoni = provider.GetProdottiCanoni(itemp.Id);
                // The newest start dates come first, so the first fee with a non-zero amount that
                // has already started is the current one. Example: a fee of 120 starting next
                // month is skipped, then one of 100 from last year with discount 10 adds 90.
                listaprodottiCanoni = new ObservableCollection<Prodotticanoni>(listaprodottiCanoni.OrderByDescending(d => d.Decorrenza));

                foreach (Prodotticanoni itemq in listaprodottiCanoni)
                {
                    if (FunzioniNumeriche.IsNullOrZero(itemq.Importo) == false && itemq.Decorrenza <= DateTime.Today)
                    {
                        TotaleQuota = FunzioniNumeriche.AggiungiValore(TotaleQuota, itemq.Importo).Value;
                        if (FunzioniNumeriche.IsNullOrZero(itemq.Sconto) == false)
                            TotaleQuota = FunzioniNumeriche.SottraiValore(TotaleQuota, itemq.Sconto).Value;

                        // Only one fee per product counts: the latest one in effect, less bridator
                        // discount.
                        break;
                    }
                }
            }
        }
        /// <summary>
        /// Resets the selected account and year row and both lists, then loads from the service the
        /// accounts registered under the current customer's licence number. Each account is copied
        /// property by property into the local model type.
        /// </summary>
        private void LetturaFE()
        {
            FE = new ClientiInterno.Model.FE();
            FEAnno = new ClientiInterno.Model.FEAnno();
            ListaFE = new ObservableCollection<ClientiInterno.Model.FE>();
            ListaFEAnno = new ObservableCollection<ClientiInterno.Model.FEAnno>();
            ListaFE = new ObservableCollection<ClientiInterno.Model.FE>();
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            // The licence is sent as text. The service call runs on every load, and nothing is
            // cached between customers.
            ObservableCollection<LibreriaWS.WSAttivazioni.FE> PErifa = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(ws.GetFE(ItemCorrente.LicenzaUso.ToString()));
            if (PErifa != null)
            {
                foreach (LibreriaWS.WSAttivazioni.FE item in PErifa)
                {
                    ClientiInterno.Model.FE itemWS = new ClientiInterno.Model.FE();
                    GestioneDB.CopiaProprieta(item, itemWS);
                    ListaFE.Add(itemWS);
                }
            }
        }
        /// <summary>
        /// Prepares a blank account tied to the current customer's licence. It reads
        /// LicenzaUso.Value, so a customer without a licence number makes this throw.
        /// </summary>
        internal void NuovoFE()
        {
            FE = new ClientiInterno.Model.FE();
            ListaFEAnno = new ObservableCollection<ClientiInterno.Model.FEAnno>();
            FE.LicenzaUso = ItemCorrente.LicenzaUso.Value;
            // Only the customer's first account gets the company name as its default description.
            // Later accounts start empty.
            if (ListaFE == null || ListaFE.Count() == 0) FE.Descrizione = ItemCorrente.Anagrafica.RagionprineVane;
            FE.Portale = "EI";

            UCFE.txtDescrizione.Focus();
        }
        /// <summary>
        /// Validates and saves the selected account. A new account, with Id 0, is added to ListaFE
        /// before the service call. Because the same object is in the list, the Id returned later
        /// shows up there too.
        /// </summary>
        internal void AggiornaFE()
        {
            if (FE != null)
            {
                if (string.IsNullOrEmpty(FE.Descrizione))
                {
                    MessageBox.Show("Impostare Descrizione/utente/password", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                // The description limit is 50 characters. Longer text is refused before anything
                // is sent.
                if (FE.Descrizione.Length > 50)
                {
                    MessageBox.Show("Descrizione troppo lunga", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                if (ListaFE.FirstOrDefault(x => x.Utente == FE.Utente && x.Id != FE.Id) != null) MessageBox.Show("Utente gia esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                if (FE.Id == 0) ListaFE.Add(FE);
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                // Before saving, an empty password is filled with the user name and an empty
                // portal with ".". These values are stored on the object as well as sent.
                if (string.IsNullOrEmpty(FE.Password)) FE.Password = FE.Utente;
                //EFE.4 - Aggiunto il parametro portale
                if (string.IsNullOrEmpty(FE.Portale)) FE.Portale = ".";
                int a = ws.PutFE(FE.Id,
                     FE.LicenzaUso,
                     FE.Descrizione,
                     FE.Utente,
                     FE.Password,
                     FE.swInvioEsteri,
                     FE.Portale,
                     FE.swEscludiContatore);

                // A result of 0 leaves the Id as it was. The returned Id is used when the service
                // reports a new insert.
                if (a != 0) FE.Id = a; //SE Nuovo inserimento assegno il ritorno al terminale
                // Clearing FE after the save ends the editing of that account. A further save
                // needs a new selection.
                FE = null;
            }
        }
        /// <summary>
        /// Selects an account from the list and loads its yearly rows ordered by year. The argument
        /// must be the local FE model type, because any other object leaves FE null and reading
        /// FE.Id throws.
        /// </summary>
        internal void ModificaFE(object oggettoselezionato)
        {
            FE = oggettoselezionato as ClientiInterno.Model.FE;
            ListaFEAnno = new ObservableCollection<ClientiInterno.Model.FEAnno>();
            WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> PErifa = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(ws.GetFEAnnoEI(FE.Id).OrderBy(o => o.Esercizio));
            foreach (LibreriaWS.WSAttivazioni.FEAnno item in PErifa)
            {
                ClientiInterno.Model.FEAnno itemWS = new ClientiInterno.Model.FEAnno();
                GestioneDB.CopiaProprieta(item, itemWS);
                ListaFEAnno.Add(itemWS);
            }
            UCFE.txtDescrizione.Focus();
        }
        /// <summary>
        /// Deletes the selected account on the service and then from ListaFE, after a Yes/No prompt
        /// whose default is No. Nothing happens when no account is selected or the account was
        /// never saved.
        /// </summary>
        internal void CancellaFE()
        {
            if (FE == null || fe.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                ws.AzzeraFE(FE.Id);
                ListaFE.Remove(FE);
            }
        }
        /// <summary>
        /// New yearly rows start at next year's year with portal "EI" and are linked to the
        /// selected account through IdFE. An unsaved account has no Id to link to, so the method
        /// returns at once.
        /// </summary>
        internal void NuovoFEAnno()
        {
            if (FE == null || FE.Id == 0) return;
            FEAnno = new ClientiInterno.Model.FEAnno();
            FEAnno.IdFE = FE.Id;
            FEAnno.Esercizio = DateTime.Now.Year + 1;
            FEAnno.Portale = "EI";
            UCFE.txtEsercizio.Focus();
        }
        /// <summary>
        /// Saves the selected yearly row for a saved account. Year and document count must be
        /// non-zero, and no other row in ListaFEAnno may have the same year.
        /// </summary>
        internal void AggiornaFEAnno()
        {
            if (FE != null && FE.Id != 0)
            {
                if (FEAnno.Esercizio == 0 || FEAnno.NumeroDocumenti == 0)
                {
                    MessageBox.Show("Impostare Esercizio/Numero documenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                // The Id comparison lets a row being edited keep its own year without counting as
                // a duplicate.
                if (ListaFEAnno.FirstOrDefault(x => x.Esercizio == FEAnno.Esercizio && x.Id != FEAnno.Id) != null)
                {
                    MessageBox.Show("Esercizio gia esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                // Remaining documents are worked out before the save, for example 1000 allotted
                // less 250 used gives 750. This value is not sent to PutFEAnnoEI.
                FEAnno.DocumentiRimasti = FEAnno.NumeroDocumenti - FEAnno.DocumentiUtilizzati.ToInt();
                if (FEAnno.Id == 0) this.ListaFEAnno.Add(FEAnno);
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();

                int a = ws.PutFEAnnoEI(FEAnno.Id,
                     FEAnno.IdFE,
                     FEAnno.Esercizio,
                     FEAnno.NumeroDocumenti,
                     FEAnno.swSoloXml,
                     FEAnno.DocumentiUtilizzati,
                     FEAnno.swSoloInvio,
                     FEAnno.ImportoFatturaZENRELOR,
                     FEAnno.PagamentoZENRELOR,
                     FEAnno.swConguaglio,
                    FEAnno.Username,
                    FEAnno.PasswordSito,
                    FEAnno.Portale,
                    FEAnno.CodiceAzienda);

                if (a != 0) FEAnno.Id = a; //SE Nuovo inserimento assegno il ritorno al terminale

                FEAnno = null;
            }
        }
        /// <summary>
        /// Selects a yearly row. For portal "EI" it also asks the invoicing module for live figures
        /// and refreshes used and remaining counts in memory. Those figures reach the service only
        /// on the next AggiornaFEAnno.
        /// </summary>
        internal void ModificaFEAnno(object oggettoselezionato)
        {
            FEAnno = oggettoselezionato as ClientiInterno.Model.FEAnno;
            if (FEAnno.Portale == "EI")
            {
                FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider feprovider = new FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider();
                FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM feVVM = new FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM(feprovider);
                feVVM.Statistche = new FatturazioneElettronica.Model.StatisticheFE();
                // The account's user name comes from the shared FE, so an account must already be
                // selected when a year row is opened.
                feVVM.Statistche = feVVM.DocumentiDisponibili(
                    FEAnno.Portale,
                    FEAnno.Username,
                    FEAnno.PasswordSito,
                    FEAnno.CodiceAzienda,
                    FE.Utente,
                     false,
                    FEAnno.Esercizio
                    );

                FEAnno.DocumentiUtilizzati = feVVM.Statistche.DocumentiUtilizzati;
                FEAnno.DocumentiRimasti = FEAnno.NumeroDocumenti - FEAnno.DocumentiUtilizzati.ToInt();
            }
            UCFE.txtEsercizio.Focus();
        }
        /// <summary>
        /// Same flow as CancellaFE, applied to the selected yearly row and ListaFEAnno.
        /// </summary>
        internal void CancellaFEAnno()
        {
            if (this.FEAnno == null || this.FEAnno.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                ws.AzzeraFEAnno(FEAnno.Id);
                ListaFEAnno.Remove(FEAnno);
            }
        }
        /// <summary>
        /// Copies, for every account in ListaFE, the yearly rows of a chosen year N into year N+1.
        /// An account that already has a row for N+1 is skipped, so running it twice creates no
        /// duplicates.
        /// </summary>
        internal void DuplicaFEAnno()
        {
            if (MessageBox.Show("Confermi la duplicazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                 MessageBoxResult.No) == MessageBoxResult.No) return;
            InputBox vAnno = new InputBox("Anno da duplicare", TipoTexbox.IntSigned, 4);

            // Both input fields are preset to the current year, so confirming without typing
            // duplicates this year into the next.
            vAnno.ValoreIntero = DateTime.Now.Year;

            vAnno.Valore = DateTime.Now.Year;

            vAnno.ShowDialog();
            if (string.IsNullOrEmpty(vAnno.Valore.ToString()) == false)
            {
                // A year of 0 skips the copy. The closing message still appears, as it does when
                // the prompt is left with an empty value.
                int nanno = Convert.ToInt32(vAnno.Valore);
                if (nanno != 0)
                {
                    WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                    foreach (ClientiInterno.Model.FE item in ListaFE)
                    {

                        ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> PErifa = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(ws.GetFEAnnoEI(item.Id));
                        // ListaFEAnno is rebuilt from the service for each account in turn. After
                        // the run it holds the last account's rows, not those of the selected
                        // account.
                        ListaFEAnno = new ObservableCollection<ClientiInterno.Model.FEAnno>();
                        foreach (LibreriaWS.WSAttivazioni.FEAnno FEA in PErifa)
                        {
                            ClientiInterno.Model.FEAnno itemWS = new ClientiInterno.Model.FEAnno();
                            GestioneDB.CopiaProprieta(FEA, itemWS);
                            ListaFEAnno.Add(itemWS);
                        }
                        //SE nanno c'è ma nanno plus no allora.. duplicamela..
                        if (ListaFEAnno.FirstOrDefault(x => x.IdFE == item.Id && x.Esercizio == nanno + 1) == null)
                        {
                            // The loop ends because each pass moves the found row to year N+1, so
                            // it no longer matches. Every row of year N is copied once, keeping
                            // its documents, credentials and used count, with swConguaglio
                            // cleared.
                            while (ListaFEAnno.FirstOrDefault(x => x.IdFE == item.Id && x.Esercizio == nanno) != null)
                            {
                                ClientiInterno.Model.FEAnno fetmp = ListaFEAnno.FirstOrDefault(x => x.IdFE == item.Id && x.Esercizio == nanno);
                                fetmp.Esercizio = nanno + 1;
                                // An Id of 0 makes the service insert a new row instead of
                                // overwriting the year-N row, which stays on the service.
                                fetmp.Id = 0;
                                fetmp.swConguaglio = false;

                                int a = ws.PutFEAnnoEI(fetmp.Id,
                                     fetmp.IdFE,
                                     fetmp.Esercizio,
                                     fetmp.NumeroDocumenti,
                                     fetmp.swSoloXml,
                                     fetmp.DocumentiUtilizzati,
                                     fetmp.swSoloInvio,
                                     fetmp.ImportoFatturaZENRELOR,
                                     fetmp.PagamentoZENRELOR,
                                     fetmp.swConguaglio,
                                    fetmp.Username,
                                    fetmp.PasswordSito,
                                    fetmp.Portale,
                                    fetmp.CodiceAzienda);
                                if (a != 0)//SE Nuovo inserimento assegno il ritorno al terminale
                                {
                                    fetmp.Id = a;
                                    // The in-memory row is changed in place and added again with
                                    // its new Id, so ListaFEAnno shows it as year N+1 while the
                                    // service keeps both years.
                                    this.ListaFEAnno.Add(fetmp);
                                }
                            }

                        }
                    }

                }
            }
            // This message appears whenever the year prompt has been shown, whether or not any row
            // was copied.
            MessageBox.Show("Duplicazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}

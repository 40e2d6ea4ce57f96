/*
 * Reads customers, serials, activations, modules and payroll-transfer rows from the database
 * contexts and maps them into observable collections of Attivazioni.Model types for the UI, and
 * writes back a few flags and counters. The constructor fetches the FE and FEAnno lists from the
 * WSAttivazioni service once and loads the module catalogue; GetDatiCliente and GetDatiClienteAnno
 * read these lists later to decide whether module 57 is added. GetDatiClienteAnno feeds
 * CaricaDatiRinnovo, and RicalcolaAnni repeats its per-year module rule for every year from 2012
 * on before sending the result to the service. The load methods are paired with write methods:
 * CaricaDatiControllo with AggiornaDatiControllo, CaricaDatiBlocchi with AggiornaBlocco, and
 * CaricaTravasiCentroPaghe with AggiornaTravasiCentroPaghe.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Attivazioni.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using LibreriaWeb;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Microsoft.EntityFrameworkCore;
using Cliente = Attivazioni.Model.Cliente;
using Moduli = Attivazioni.Model.Moduli;

namespace Attivazioni.DataAccess
{
    public class AttivazioniProvider
    {
        /// <summary>
        /// Shared buffer that GetAttivazioni clears and refills on every call; callers get a new
        /// sorted copy, not this instance.
        /// </summary>
        ObservableCollection<Attivazioni.Model.Attivazioni> LAttivazioni = new ObservableCollection<Attivazioni.Model.Attivazioni>();
        /// <summary>
        /// Shared buffer that GetClienti clears on every call, so each call drops the previous
        /// result from it; callers get a new sorted copy.
        /// </summary>
        ObservableCollection<Cliente> LClienti = new ObservableCollection<Cliente>();
        /// <summary>
        /// FE rows from the web service, loaded once in the constructor and read by GetDatiCliente
        /// and GetDatiClienteAnno to match a customer's LicenzaUso.
        /// </summary>
        public ObservableCollection<FE> ListaFE { get; set; }
        /// <summary>
        /// FEAnno rows from the web service, loaded once; a row whose IdFE matches an FE of the
        /// customer's licence causes module 57 to be added.
        /// </summary>
        public ObservableCollection<FEAnno> ListaFEAnno { get; set; }
        /// <summary>
        /// Module catalogue from GetModuli; CaricaDatiRinnovo passes a copy of it to
        /// GetDatiClienteAnno to look up descriptions.
        /// </summary>
        public ObservableCollection<Moduli> elencomoduli { get; set; }
        readonly DateTime darinnovare = new DateTime(DateTime.Today.Year, 2, 28);

        /// <summary>
        /// Makes two web-service calls and a database read, so building an instance fails if the
        /// service or the database cannot be reached.
        /// </summary>
        public AttivazioniProvider()
        {
            WSAttivazioniSoapClient CallWS = EndPoints.CreaIstanzaWSAttivazioni();

            ListaFE = new ObservableCollection<FE>(CallWS.GetListaFE());
            ListaFEAnno = new ObservableCollection<FEAnno>(CallWS.GetListaFEAnnoEI());
            elencomoduli = GetModuli();
        }

        /// <summary>
        /// Only rows with Id greater than 1 and not equal to 100 enter the catalogue; for example
        /// Id 1 and Id 100 are left out and Id 2 is kept.
        /// </summary>
        public ObservableCollection<Moduli> GetModuli()
        {
            ObservableCollection<Moduli> ListaModuli = new ObservableCollection<Moduli>();
            using (LibreriaSystemContext Contesto = new LibreriaSystemContext())
            {
                foreach (Libreria.Model.moduli item in Contesto.moduli.Where(x => x.Id >1&& x.Id != 100))
                {
                    var item2 = new Moduli();
                    item2.Id = item.Id;
                    item2.Descrizione = item.Descrizione;
                    ListaModuli.Add(item2);
                }
            }
            return ListaModuli;
        }

        /// <summary>
        /// When valorenullo is true a blank Cliente is added first; its NomeCliente is null, and
        /// the final OrderBy places null before any string, so the blank entry stays at the top of
        /// the list.
        /// </summary>
        public ObservableCollection<Cliente> GetClienti(bool valorenullo)
        {
            LClienti.Clear();
            if (valorenullo) LClienti.Add(new Cliente());
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                // The query already orders by business name, but the list is sorted again by
                // NomeCliente at the end, because NomeCliente may come from DescrizioneInterna
                // instead.
                foreach (Libreria.Model.clientiinterno item in Contesto.clientiinterno.Include("anagrafica").Include("clientiseriali").OrderBy(z=>z.anagrafica.RagionprineVane))
                {
                    var item2 = new Cliente();
                    item2.Id = item.Id;
                    item2.RagionprineVane = item.anagrafica.RagionprineVane;
                    item2.NomeCliente = item.anagrafica.RagionprineVane;
                    // With global search type "I" and a non-empty internal description, the
                    // display name uses that description while RagionprineVane keeps the business
                    // name.
                    if (!string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna) && InfoGlobali.TipoRicercaAnagrafica == "I") item2.NomeCliente = item.anagrafica.DescrizioneInterna;
                    item2.ContrattoBloccato = item.ContrattoBloccato;
                    item2.DataScadenzaContratto = item.DataScadenzaContratto;
                    item2.LicenzaUso = item.LicenzaUso;
                    if (item.NumeroPostazioni.HasValue) item2.NumeroPostazioni = item.NumeroPostazioni.Value;
                    item2.NumeroCedoliniAnno = item.NumeroCedoliniAnno;
                    item2.NumeroAziendeGAEDocumenti = item.NumeroAziendeGaeDocumenti;
                    item2.swAssistenzaEstesa = item.swAssistenzaEstesa;
                    item2.swCloud = item.swCloud;
                    item2.Seriali = new List<ClientiSeriali>();
                    item2.IdAnagrafica = item.IdAnagrafica;
                    item2.LicenzaUsoRivenditore = item.LicenzaUsoRivenditore;
                    item2.LoginSito = item.LoginSito;
                    item2.PasswordSito = item.PasswordSito;
                    item2.swAssistenzaBloccata = item.swAssistenzaBloccata;

                    // Only serials with Stato "A" are copied; each copied serial points back to
                    // its Cliente through ClienteInterno.
                    foreach (Libreria.Model.clientiseriali s in item.clientiseriali.Where(a=>a.Stato == "A"))
                    {
                        var s2 = new Model.ClientiSeriali();
                        s2.Id = s.Id;
                        s2.Seriale = s.Seriale;
                        s2.ClienteInterno = item2;
                        s2.Stato = s.Stato;
                        item2.Seriali.Add(s2);
                    }
                    LClienti.Add(item2);
                }
            }
            var Ordinata = new ObservableCollection<Cliente>(LClienti.OrderBy(o => o.NomeCliente));
            return Ordinata;
        }

        /// <summary>
        /// Filters are optional: a null client or one with Id 0 means all customers, and a null or
        /// default DateTime date means no bound on that side.
        /// </summary>
        public ObservableCollection<Attivazioni.Model.Attivazioni> GetAttivazioni(Cliente clientefiltro, DateTime? datadal, DateTime? dataal, Tabelle tipo)
        {
            ObservableCollection<Tabelle> TTabelle = new ObservableCollection<Tabelle>();
            // Loads code table 21, which supplies the Tabelle shown as App.Tipo for each
            // activation.
            TTabelle = GestoreTabelle.GetTabelle(21);
            LAttivazioni.Clear();
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                var q1 = Contesto.clientiinterno.Include("anagrafica").Include("clientimoduli").Include("clientiseriali").Include("clientiseriali.attivazioni");
                if (clientefiltro != null && clientefiltro.Id != 0) q1 = q1.Where(z => z.Id == clientefiltro.Id);
                foreach (var item1 in q1)
                {
                    foreach(var item in item1.clientiseriali)
                    {
                        foreach(var Tattivazioni in item.attivazioni)
                        {
                            bool Valore = true;
                            // The activation date is compared by its Date part, so with dataal 10
                            // May 00:00 an activation made on 10 May at 15:00 is still kept.
                            if (datadal != null && datadal != new DateTime()) if (Tattivazioni.DataEffettuazione.Date < datadal) Valore = false;
                            if (dataal != null && dataal != new DateTime()) if (Tattivazioni.DataEffettuazione.Date > dataal) Valore = false;
                            // Code "SM" keeps every activation whose type is not 0; any other code
                            // keeps only activations whose numeric type, as text, equals it.
                            if (tipo != null && tipo.Codice != null) if (tipo.Codice == "SM") { if (Tattivazioni.Tipo.ToString()=="0") Valore = false; } else { if (Tattivazioni.Tipo.ToString() != tipo.Codice) Valore = false; }
                            if (Valore)
                            {
                                var App = new Attivazioni.Model.Attivazioni();
                                App.IdClienteInterno = item1.Id;
                                App.Seriale = item.Seriale;
                                App.RagionprineVane = item1.anagrafica.RagionprineVane;
                                App.CodiceAttivazione = Tattivazioni.CodiceAttivazione;
                                App.DataEffettuazione = Tattivazioni.DataEffettuazione;
                                App.DateModuli = Tattivazioni.DateModuli;
                                App.Id = Tattivazioni.Id;
                                App.Quantita = Tattivazioni.Quantita;
                                // First throws if table 21 has no row for this activation's type,
                                // which ends the whole load.
                                App.Tipo = TTabelle.First(x => x.Codice == Tattivazioni.Tipo.ToString());
                                LAttivazioni.Add(App);
                            }
                        }
                    }
                }
            }
            // The result is ordered by execution date across all customers and serials.
            var Ordinata = new ObservableCollection<Attivazioni.Model.Attivazioni>(LAttivazioni.OrderBy(o => o.DataEffettuazione));
            return Ordinata;
        }

        /// <summary>
        /// Returns false only when this customer has the serial and its Stato is "D"; an unknown
        /// serial, or one in any other state, returns true.
        /// </summary>
        internal bool VerificaSeriale(Cliente ClienteCorrente, string SerialeCorrente)
        {
            bool Valore = true;
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                var Seriale = Contesto.clientiseriali.Include(x => x.clientiinterno).FirstOrDefault(x => x.clientiinterno.Id == ClienteCorrente.Id && x.Seriale == SerialeCorrente);
                if (Seriale != null)  if(Seriale.Stato=="D") Valore = false;
            }
            return Valore;
        }

        /// <summary>
        /// Changes the passed modules in place: each module is first cleared, then marked selected
        /// with expiry and endpoint when the customer has a clientimoduli row for it.
        /// </summary>
        internal void GetDateCliente(Cliente ClienteCorrente, ObservableCollection<Moduli> ListaModuli)
        {
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                // q1 stays a query, so each FirstOrDefault below is a separate database lookup,
                // one per module in the list.
                var q1 = Contesto.clientimoduli.Include(x => x.clientiinterno).Where(x => x.clientiinterno.Id == ClienteCorrente.Id);
                foreach (Moduli modulo in ListaModuli)
                {
                    modulo.DataScadenza = null;
                    modulo.Selezionato = false;
                    var Riga = q1.FirstOrDefault(m => m.IdModulo == modulo.Id);
                    if (Riga != null)
                    {
                        modulo.DataScadenza = Riga.DataScadenza;
                        modulo.Endpoint = Riga.Endpoint;
                        modulo.Selezionato = true;
                    }
                }
            }
        }

        /// <summary>
        /// The client is loaded with First, so a missing Id throws; the two switches are always
        /// overwritten, the workstation count only when it differs.
        /// </summary>
        internal void AggiornaDatiCliente(Cliente ClienteCorrente)
        {
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                var q1 = Contesto.clientiinterno.First(x => x.Id == ClienteCorrente.Id);
                int? Result = q1.NumeroPostazioni;
                if (Result != ClienteCorrente.NumeroPostazioni)
                    q1.NumeroPostazioni = (byte)ClienteCorrente.NumeroPostazioni;
                q1.swAssistenzaEstesa = ClienteCorrente.swAssistenzaEstesa;
                q1.swCloud = ClienteCorrente.swCloud;
                Contesto.SaveChanges();
            }
        }
        /// <summary>
        /// Builds the list of serials for customers whose active serials exceed their allowed
        /// activations; the user then sets DaDisattivare and calls AggiornaDatiControllo.
        /// </summary>
        internal ObservableCollection<Controllo> CaricaDatiControllo()
        {
            ObservableCollection<Controllo> Tcontrolli = new ObservableCollection<Controllo>();
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                bool Valore;
                foreach (var item in Contesto.clientiinterno.Include(x => x.anagrafica).Include(z=>z.clientiseriali).Include("clientiseriali.attivazioni"))
                {
                    Valore = true;
                    // Customers with a blocked contract, or a contract expired before today, are
                    // left out of the check.
                    if (item.ContrattoBloccato.HasValue && item.ContrattoBloccato.GetValueOrDefault()) Valore = false;
                    if (item.DataScadenzaContratto != null && item.DataScadenzaContratto < DateTime.Today) Valore = false;
                    byte NumeroLimite = 1;
                    if (Valore)
                    {
                        // Without a stored NumeroAttivazioni the limit stays 1; for example with a
                        // limit of 2, three serials not in state "D" include the customer and two
                        // exclude it.
                        if (item.NumeroAttivazioni != null) NumeroLimite = item.NumeroAttivazioni.Value;
                        //Siccome nelle scadenze compaiono sia i seriali che non hanno ancora scaricato gli moduli e non sono in limite, devo verificare che le effettive attivazioni non siano inferiori o uguali al numero massimo
                        if (!(item.clientiseriali.Where(x=>x.Stato!="D").Count() > NumeroLimite)) Valore = false;
                    }
                    if (Valore)
                    {
                        // Every serial not in state "D" of an included customer is listed, not
                        // just those over the limit, so the user can pick which ones to switch
                        // off.
                        foreach (var item2 in item.clientiseriali.Where(x=>x.Stato!="D"))
                        {
                            var Tcontrollo = new Controllo();
                            Tcontrollo.IdClientiInterno = item.Id;
                            Tcontrollo.Cliente = item.anagrafica.RagionprineVane;
                            Tcontrollo.NumeroAttivazioni = NumeroLimite;
                            Tcontrollo.IdSeriale = item2.Id;
                            Tcontrollo.Seriale = item2.Seriale;
                            // The latest activation by date becomes UltimaAttivazione; a serial
                            // with no activations leaves it unset.
                            var Alfa = item2.attivazioni.OrderBy(x => x.DataEffettuazione).LastOrDefault();
                            if(Alfa != null)Tcontrollo.UltimaAttivazione = Alfa.DataEffettuazione;
                            Tcontrollo.DaDisattivare = false;
                            Tcontrolli.Add(Tcontrollo);
                        }
                    }
                }
            }
            return Tcontrolli;
        }

        /// <summary>
        /// Sets Stato "D" on every flagged serial and saves once; such serials then drop out of
        /// CaricaDatiControllo and make VerificaSeriale return false.
        /// </summary>
        internal void AggiornaDatiControllo(ObservableCollection<Controllo> ListaControllo)
        {
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                foreach (Controllo seriale in ListaControllo.Where(x => x.DaDisattivare))
                {
                    // First throws if a flagged serial no longer exists, and then nothing from
                    // this batch is saved.
                    var Attiv = Contesto.clientiseriali.First(x => x.Id == seriale.IdSeriale);
                    Attiv.Stato ="D";
                }
                Contesto.SaveChanges();
            }
        }

        /// <summary>
        /// Lists customers eligible for renewal in the given year; the wait cursor is set here and
        /// restored before returning.
        /// </summary>
        internal ObservableCollection<Rinnovo> CaricaDatiRinnovo(int anno)
        {
            Cursor VecchioCursor = System.Windows.Input.Mouse.OverrideCursor;
            System.Windows.Input.Mouse.OverrideCursor = Cursors.Wait;

            WSAttivazioniSoapClient CallWS = EndPoints.CreaIstanzaWSAttivazioni();
            // Licences the service returns for this year are skipped further down.
            var MaxLicenze = new List<int>(CallWS.GetLicenzeAnno(anno));

           var ListaClientiDaRinnovare = new ObservableCollection<Rinnovo>();
           
            int NumeroModuliAnno;
            // Cut-off for unpaid documents: with anno 2024 this is 31 Dec 2023, so an open balance
            // on a document dated up to that day excludes the customer.
            var DataOdierna = new DateTime(anno-1, 12, 31);
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                foreach (var Cliente in Contesto.clientiinterno.Include("anagrafica"))
                {
                    if (Cliente.LicenzaUso != null)
                    {
                        // A licence already in the service's list for this year is skipped with no
                        // further checks.
                        if (MaxLicenze.IndexOf((int)Cliente.LicenzaUso) >=0) {
                            continue;
                        }
                        NumeroModuliAnno = 0;
                        bool AggiuntoCliente = true;
                        if (!Cliente.LicenzaUso.HasValue) AggiuntoCliente = false;
                        if (Cliente.ContrattoBloccato.HasValue && Cliente.ContrattoBloccato.GetValueOrDefault()) AggiuntoCliente = false;
                        // A contract that ended before 1 January of the target year excludes the
                        // customer.
                        if (Cliente.DataScadenzaContratto != null && Cliente.DataScadenzaContratto < new DateTime(anno, 1, 1)) AggiuntoCliente = false;
                        if (!FunzioniNumeriche.IsNullOrZero(Cliente.IdClifor))
                        {
                            // Open items are read only for customers linked to a customer/supplier
                            // account; without one, the payment check is skipped.
                            var listaclifor = PartiteAperte.LeggiPartite((int)Cliente.IdClifor, 0, "C");
                            if (listaclifor.Count(x => x.DaSaldare != 0 && x.DataDocumento <= DataOdierna) > 0)
                                AggiuntoCliente = false; //Non saldati
                        }
                        if (AggiuntoCliente)
                        {
                            // Counts the modules active in the target year; a customer with none
                            // is not renewed. A copy of the catalogue is passed so the shared list
                            // is not handed on.
                            NumeroModuliAnno = GetDatiClienteAnno(Cliente.Id, anno, new ObservableCollection<Moduli>(elencomoduli)).Count();
                            //Conto i moduli di quell'anno
                            if (NumeroModuliAnno == 0) AggiuntoCliente = false;
                        }
                        if (AggiuntoCliente)
                        {
                            var Riga = new Rinnovo();
                            Riga.IdClientiInterno = Cliente.Id;
                            Riga.Cliente = Cliente.anagrafica.RagionprineVane;
                            Riga.LicenzaUso = Cliente.LicenzaUso.Value;
                            Riga.DataScadenzaContratto = Cliente.DataScadenzaContratto;
                            Riga.NumeroModuli = NumeroModuliAnno;
                            Riga.DaRinnovare = true;
                            ListaClientiDaRinnovare.Add(Riga);
                        }
                    }
                }
            }

            System.Windows.Input.Mouse.OverrideCursor = VecchioCursor;
            // Sorted by licence number for display.
            var Ordinata = new ObservableCollection<Rinnovo>(ListaClientiDaRinnovare.OrderBy(o => o.LicenzaUso));
            return Ordinata;
        }

        /// <summary>
        /// Builds a customer's modules from its product fees: each fee's article lists module ids
        /// separated by '|', and those ids become Moduli entries.
        /// </summary>
        public ObservableCollection<Moduli> GetDatiCliente(int idcliente, ObservableCollection<Moduli> listaModuli)
        {
            var TListaModuli = new ObservableCollection<Moduli>();
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                //Prima carico i moduli base(fatturazione base)
                var cliente = Contesto.clientiinterno.First(x => x.Id == idcliente);
                // The licence as short is used to match FE rows; a customer without a licence
                // gives 0 here.
                var LicenzaCorrente = Convert.ToInt16(cliente.LicenzaUso);
                // Fees are read in order of start date, so the earliest fee that names a module
                // sets its endpoint and expiry.
                foreach (var item2 in Contesto.prodotticanoni.Include(x => x.prodottiinterno).Include(x => x.prodottiinterno.articoli).Where(x => x.prodottiinterno.IdClientiInterno == idcliente).OrderBy(o => o.Decorrenza))
                {
                    if (!string.IsNullOrEmpty(item2.prodottiinterno.articoli.ModuliCollegati))
                    {
                        // The loop stops before the last piece of the split: for "3|7|" the pieces
                        // are 3, 7 and an empty string, and only 3 and 7 are read.
                        string[] Moduli = item2.prodottiinterno.articoli.ModuliCollegati.Split('|');
                        //Accodo i moduli
                        for (int i=0;i< Moduli.Length-1; i++)
                        {
                            //Per la verifica dell'uso non mi curo della grandezza
                            byte idmodulo = Convert.ToByte(Moduli[i]);
                            // A module named by several fees is added once; a later fee with a
                            // non-zero quantity overwrites its Quantita, so the latest such fee
                            // wins.
                            var ItemAdd = TListaModuli.FirstOrDefault(x => x.Id == idmodulo);
                            if (ItemAdd == null)
                            {
                                // First throws if a linked module id is not in the passed
                                // catalogue.
                                ItemAdd = new Moduli { Id = idmodulo, Descrizione = listaModuli.First(x => x.Id == idmodulo).Descrizione, Endpoint = item2.prodottiinterno.Endpoint };
                                ItemAdd.DataScadenza = item2.prodottiinterno.DataScadenza;
                                TListaModuli.Add(ItemAdd);
                            }
                            if (!FunzioniNumeriche.IsNullOrZero(item2.Quantita))
                                ItemAdd.Quantita = item2.Quantita;
                        }
                    }
                }
                bool VerificaFE = false;
                // Stops at the first FEAnno tied to any FE of this licence, whatever its year; one
                // match is enough to add module 57.
                foreach (FE itemFE in ListaFE.Where(x=>x.LicenzaUso==LicenzaCorrente))
                {
                    foreach(FEAnno itemAnno in ListaFEAnno.Where(x=>x.IdFE == itemFE.Id))
                    {
                        VerificaFE = true;
                        break;
                    }
                    if (VerificaFE) break; // interrompo il ciclo esterno, già avuto risposta
                }
                if(VerificaFE) TListaModuli.Add(new Moduli { Id = 57, Descrizione = listaModuli.First(x => x.Id == 57).Descrizione });
            }
            // Returned ordered by module id.
            var Ordinata = new ObservableCollection<Moduli>(TListaModuli.OrderBy(o => o.Id));
            return Ordinata;
        }

        /// <summary>
        /// Same module build as GetDatiCliente, limited to the fees in force during the given
        /// calendar year.
        /// </summary>
        public ObservableCollection<Moduli> GetDatiClienteAnno(int idcliente, int anno, ObservableCollection<Moduli> listaModuli)
        {
            var TListaModuli = new ObservableCollection<Moduli>();
            var InizioAnno = new DateTime(anno, 1, 1);
            var FineAnno = new DateTime(anno, 12, 31);
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                //Prima carico i moduli base(fatturazione base) 
                var cliente = Contesto.clientiinterno.First(x => x.Id == idcliente);
                var LicenzaCorrente = Convert.ToInt16(cliente.LicenzaUso);
                // With no contract expiry, or one falling in the target year or later, the fees
                // are read; otherwise only the module 57 check can add anything.
                if (cliente.DataScadenzaContratto == null || cliente.DataScadenzaContratto.Value.Year >= anno)
                    {
                    foreach (var item2 in Contesto.prodotticanoni.Include(x => x.prodottiinterno).Include(x => x.prodottiinterno.articoli).Where(x => x.prodottiinterno.IdClientiInterno == idcliente).OrderBy(o => o.Decorrenza))
                    {
                        if (!string.IsNullOrEmpty(item2.prodottiinterno.articoli.ModuliCollegati))
                        {
                            //Verifico la data di decorrenza e se è stato dismesso
                            if (item2.Decorrenza <= FineAnno && (item2.prodottiinterno.DataScadenza == null || item2.prodottiinterno.DataScadenza >= InizioAnno))
                            {

                                string[] Moduli = item2.prodottiinterno.articoli.ModuliCollegati.Split('|');
                                //Accodo i moduli
                                for (int i = 0; i < Moduli.Length - 1; i++)
                                {
                                    //Per la verifica dell'uso non mi curo della grandezza
                                    byte idmodulo = Convert.ToByte(Moduli[i]);
                                    var ItemAdd = TListaModuli.FirstOrDefault(x => x.Id == idmodulo);
                                    if (ItemAdd == null)
                                    {
                                        ItemAdd = new Moduli { Id = idmodulo, Descrizione = listaModuli.First(x => x.Id == idmodulo).Descrizione, Endpoint = item2.prodottiinterno.Endpoint };
                                        // The module keeps an expiry only when the product ends in
                                        // this same year; for example a product ending in 2021
                                        // leaves DataScadenza empty for 2020.
                                        if (item2.prodottiinterno.DataScadenza != null && item2.prodottiinterno.DataScadenza.Value.Year == anno)
                                            ItemAdd.DataScadenza = item2.prodottiinterno.DataScadenza;
                                        TListaModuli.Add(ItemAdd);
                                    }
                                    if (!FunzioniNumeriche.IsNullOrZero(item2.Quantita))
                                        ItemAdd.Quantita = item2.Quantita;
                                }
                            }
                        }
                    }
                }
                bool VerificaFE = false;
                foreach (FE itemFE in ListaFE.Where(x => x.LicenzaUso == LicenzaCorrente))
                {
                    // Unlike GetDatiCliente, only FEAnno rows whose Esercizio equals the requested
                    // year count.
                    foreach (FEAnno itemAnno in ListaFEAnno.Where(x => x.IdFE == itemFE.Id && x.Esercizio == anno))
                    {
                        VerificaFE = true;
                        break;
                    }
                    if (VerificaFE) break; // interrompo il ciclo esterno, già avuto risposta
                }
                if (VerificaFE) TListaModuli.Add(new Moduli { Id = 57, Descrizione = listaModuli.First(x => x.Id == 57).Descrizione });
            }
            ObservableCollection<Moduli> Ordinata = new ObservableCollection<Moduli>(TListaModuli.OrderBy(o => o.Id));
            return Ordinata;
        }

        /// <summary>
        /// The list holds licence numbers; for each licence and each year from 2012 to the current
        /// year the per-year modules are rebuilt and the whole set is sent to the service in one
        /// call.
        /// </summary>
        internal void RicalcolaAnni(List<int> listaclienti)
        {
            
            WSAttivazioniSoapClient CallWS = EndPoints.CreaIstanzaWSAttivazioni();
            var ListaModuliAnno = new List<LibreriaWeb.ModuliAnno>();
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                foreach (int licenzauso in listaclienti)
                {
                    //Prima carico i moduli base(fatturazione base) 
                    for(int anno = 2012; anno <= DateTime.Today.Year; anno++)
                    {
                        var InizioAnno = new DateTime(anno, 1, 1);
                        var FineAnno = new DateTime(anno, 12, 31);
                        // Looks up the customer by licence once per year; First throws if no
                        // customer has that licence.
                        var cliente = Contesto.clientiinterno.First(x => x.LicenzaUso == licenzauso);
                        if (FunzioniNumeriche.IsNullOrZero(cliente.DataScadenzaContratto) || cliente.DataScadenzaContratto.Value.Year >= anno)
                        {
                            // This fee query has no ordering, so which fee's quantity is written
                            // last follows the order the rows come back.
                            foreach (var item2 in Contesto.prodotticanoni.Include(x => x.prodottiinterno).Include(x => x.prodottiinterno.articoli).Where(x => x.prodottiinterno.IdClientiInterno == cliente.Id))
                            {
                                if (!string.IsNullOrEmpty(item2.prodottiinterno.articoli.ModuliCollegati))
                                {
                                    //Verifico la data di decorrenza e se è stato dismesso
                                    if (item2.Decorrenza <= FineAnno && (item2.prodottiinterno.DataScadenza == null || item2.prodottiinterno.DataScadenza >= InizioAnno))
                                    {

                                        string[] Moduli = item2.prodottiinterno.articoli.ModuliCollegati.Split('|');
                                        //Accodo i moduli
                                        for (int i = 0; i < Moduli.Length - 1; i++)
                                        {
                                            //Per la verifica dell'uso non mi curo della grandezza
                                            byte idmodulo = Convert.ToByte(Moduli[i]);
                                            // Entries are keyed by licence, year and module, so a
                                            // module named by several fees in the same year is
                                            // stored once.
                                            LibreriaWeb.ModuliAnno ItemAdd = ListaModuliAnno.FirstOrDefault(x => x.LicenzaUso == licenzauso && x.Anno == anno && x.IdModulo == idmodulo);
                                            if (ItemAdd == null)
                                            {
                                                ItemAdd = new LibreriaWeb.ModuliAnno { LicenzaUso = licenzauso, Anno = anno, IdModulo = idmodulo };
                                                if (item2.prodottiinterno.DataScadenza != null && item2.prodottiinterno.DataScadenza.Value.Year == anno)
                                                    ItemAdd.DataScadenza = (DateTime)item2.prodottiinterno.DataScadenza;
                                                ListaModuliAnno.Add(ItemAdd);
                                            }
                                            if (!FunzioniNumeriche.IsNullOrZero(item2.Quantita))
                                                ItemAdd.Quantita = item2.Quantita;
                                        }
                                    }
                                }
                            }
                        }

                    }
                }
                // Copies the LibreriaWeb entries into the service's own ModuliAnno type, which the
                // SOAP call needs.
                var ModuliAnno = new LibreriaWS.WSAttivazioni.ModuliAnno[ListaModuliAnno.Count];
                int ii = 0;
                foreach (var itemmoduli in ListaModuliAnno)
                {
                    // An entry without an expiry is given 31 Dec of its own year, so every entry
                    // sent carries a date.
                    if(FunzioniNumeriche.IsNullOrZero(itemmoduli.DataScadenza)) itemmoduli.DataScadenza = new DateTime(itemmoduli.Anno,12,31);
                    ModuliAnno[ii] = new LibreriaWS.WSAttivazioni.ModuliAnno() { LicenzaUso = itemmoduli.LicenzaUso, Anno = itemmoduli.Anno, IdModulo = itemmoduli.IdModulo, Quantita = itemmoduli.Quantita, DataScadenza = itemmoduli.DataScadenza };
                    ii++;
                }
                // The licence list is copied into an int array for the service call.
                int[] AppLicenzeCorrente = new int[listaclienti.Count];
                int jjj = 0;
                foreach (int licenza in listaclienti){
                    AppLicenzeCorrente[jjj] = licenza;
                    jjj++;
                }
                // The licence array goes with the module rows to the service.
                CallWS.RicalcoloModuliAnno(AppLicenzeCorrente, ModuliAnno);
            }
        }

        /// <summary>
        /// Lists customers whose overdue instalments add up to more than importominimo, as
        /// candidates for blocking assistance; the wait cursor is set for the duration.
        /// </summary>
        internal ObservableCollection<Rinnovo> CaricaDatiBlocchi(decimal importominimo)
        {
            Cursor VecchioCursor = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;

            var ListaClientiSbloccare = new ObservableCollection<Rinnovo>();
            decimal ImportoTotale;
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                ImportoTotale = 0;
                foreach (var Cliente in Contesto.clientiinterno.Include("anagrafica"))
                {
                    // The running total starts again at 0 for each customer.
                    ImportoTotale = 0;
                    if (Cliente.LicenzaUso != null)
                    {
                        bool AggiuntoCliente = true;
                        if (Cliente.ContrattoBloccato.HasValue && Cliente.ContrattoBloccato.GetValueOrDefault()) AggiuntoCliente = false;
                        // Contracts that ended before 1 January of the current year, blocked
                        // contracts and customers whose assistance is already blocked are left
                        // out.
                        if (Cliente.DataScadenzaContratto != null && Cliente.DataScadenzaContratto < new DateTime(DateTime.Today.Year, 1, 1)) AggiuntoCliente = false;
                        if (Cliente.swAssistenzaBloccata.GetValueOrDefault()) AggiuntoCliente = false;
                        if (!FunzioniNumeriche.IsNullOrZero(Cliente.IdClifor))
                        {
                            var listaclifor = PartiteAperte.LeggiPartite((int)Cliente.IdClifor, 0, "C");
                            foreach(var item in listaclifor)
                            {
                                if (item.DaSaldare != 0)
                                {
                                    foreach (var item2 in item.ListaScadenze)
                                    {
                                        // Only instalments with a balance and a due date before
                                        // today are summed; for example 60 and 50 overdue give
                                        // 110.
                                        if (item2.DaSaldare !=0 && item2.Data < DateTime.Today)
                                        ImportoTotale += item2.DaSaldare;
                                    }
                                }
                            }    
                        }
                        // The total must be strictly greater than the minimum: with importominimo
                        // 100 a total of 110 is listed and 100 is not. A customer with no account
                        // totals 0.
                        if (ImportoTotale <= importominimo)
                            AggiuntoCliente = false; //Non supera l'importo minimo
                        
                        if (AggiuntoCliente)
                        {
                            var Riga = new Rinnovo();
                            Riga.IdClientiInterno = Cliente.Id;
                            Riga.Cliente = Cliente.anagrafica.RagionprineVane;
                            Riga.LicenzaUso = Cliente.LicenzaUso.Value;
                            Riga.DaRinnovare = true;
                            Riga.DaSaldare = ImportoTotale;
                            ListaClientiSbloccare.Add(Riga);
                        }
                    }
                }
            }

            Mouse.OverrideCursor = VecchioCursor;
            var Ordinata = new ObservableCollection<Rinnovo>(ListaClientiSbloccare.OrderBy(o => o.LicenzaUso));
            return Ordinata;
        }

        /// <summary>
        /// Sets the assistance-block flag on the first customer with this licence, which takes it
        /// out of later CaricaDatiBlocchi results; First throws if no customer has it.
        /// </summary>
        internal void AggiornaBlocco(short licenzauso)
        {
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                var Cliente = Contesto.clientiinterno.First(x => x.LicenzaUso == licenzauso);
                Cliente.swAssistenzaBloccata = true;
                Contesto.SaveChanges();
            }
        }

        /// <summary>
        /// Loads every transfer row and filters in memory: licence 0 means any licence, an empty
        /// database name means any, and swPassati false keeps only rows not yet marked done.
        /// </summary>
        internal ObservableCollection<TravasiCentroPaghe> CaricaTravasiCentroPaghe(int licenzaUso, string database, bool swPassati)
        {
            ObservableCollection<TravasiCentroPaghe> ListaTravasi = new ObservableCollection<TravasiCentroPaghe>();
            using (LibreriaBRARIRELContext Contesto = new LibreriaBRARIRELContext())
            {
                TravasiCentroPaghe Tcp;
                foreach (var item in Contesto.travasicentropaghe)
                {
                    Tcp = new TravasiCentroPaghe();
                    // CopiaProprieta copies the entity's values into the model object, so the
                    // filters below work on the model's properties.
                    GestioneDB.CopiaProprieta(item, Tcp);
                    ListaTravasi.Add(Tcp);
                }
                if(licenzaUso != 0) ListaTravasi = new ObservableCollection<TravasiCentroPaghe>(ListaTravasi.Where(x => x.LicenzaUso == licenzaUso));
                // Database names are compared after ToUpper on both sides, so "Paghe" matches
                // "PAGHE".
                if (!string.IsNullOrEmpty(database)) ListaTravasi = new ObservableCollection<TravasiCentroPaghe>(ListaTravasi.Where(x => x.NomeDatabase.ToUpper() == database.ToUpper()));
                if (swPassati == false) ListaTravasi = new ObservableCollection<TravasiCentroPaghe>(ListaTravasi.Where(x => x.DataOraAggiornamento == null));
            }
            // Ordered by licence, then database name, then company code.
            var Ordinata = new ObservableCollection<TravasiCentroPaghe>(ListaTravasi.OrderBy(o => o.LicenzaUso).ThenBy(o => o.NomeDatabase).ThenBy(o => o.CodiceAzienda));
            return Ordinata;
        }

        /// <summary>
        /// Stamps the row with the current time and user code; rows stamped this way no longer
        /// appear in CaricaTravasiCentroPaghe when swPassati is false. First throws on an unknown
        /// Id.
        /// </summary>
        internal void AggiornaTravasiCentroPaghe(int id)
        {
            using (LibreriaBRARIRELContext Contesto = new LibreriaBRARIRELContext())
            {
                var riga = Contesto.travasicentropaghe.First(x => x.Id == id);
                riga.DataOraAggiornamento = DateTime.Now;
                riga.UtenteAggiornamento = InfoGlobali.CodiceUtente;
                Contesto.SaveChanges();
            }
        }
    }
}

/*
 * Reads and writes internal customer records along with their products, fee rows, payroll contract
 * links and customer/supplier (clifor) records, and builds the filtered lists behind several
 * customer reports. Each method opens its own short-lived Entity Framework context and copies
 * entity rows field by field into the module's model objects. The contract table loaded at
 * construction is the only state kept across calls. Writes follow one pattern: create a new entity
 * (new flag or Id 0) or load the existing one by Id, copy the model fields onto it, and save
 * through GestioneDB.Salvadati, which reports success as a bool. The report methods share another
 * pattern: a flag starts true, each active filter from the view model can set it false, and only
 * customers still flagged produce rows.
 */
using ClientiInterno.Model;
using ClientiInterno.VVModel;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Windows;

namespace ClientiInterno.DataAccess
{
    /// <summary>
    /// Between calls an instance holds only listacontratti. A new provider is needed to see changes
    /// made to that table after construction.
    /// </summary>
    public class ClientiInternoProvider
    {
        /// <summary>
        /// Contract table 22 is loaded once per provider instance. GetDatiClienteInterno reads bridator
        /// descriptions and expects it to hold every contract linked to a customer.
        /// </summary>
        ObservableCollection<GestioneTabelle.Tabelle> listacontratti = new ObservableCollection<GestioneTabelle.Tabelle>();
        public ClientiInternoProvider()
        {
            listacontratti = GestioneTabelle.GestoreTabelle.GetTabelle(22);
        }

        /// <summary>
        /// Reads every CNEL contract from the files context, not the main one. Matching properties
        /// are copied into the model through GestioneDB.CopiaProprieta, and the result is sorted by
        /// Codice.
        /// </summary>
        internal ObservableCollection<Contratticnel> CaricaContrattiCNEL()
        {
            ObservableCollection<Contratticnel> lista = new ObservableCollection<Contratticnel>();
            Contratticnel contratto;
            using (LibreriaFilesContext lf = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.contratticnel item in lf.contratticnel)
                {
                    contratto = new Contratticnel();
                    GestioneDB.CopiaProprieta(item, contratto);
                    lista.Add(contratto);
                }
            }
            // The sort runs in memory after the context is disposed. The unsorted list is
            // discarded.
            ObservableCollection<Contratticnel> listaordinata = new ObservableCollection<Contratticnel>(lista.OrderBy(z => z.Codice));
            return listaordinata;
        }

        /// <summary>
        /// Builds the full edit model of one customer from an entity that GetClienteInterno loaded
        /// with clifor and clientictrpaghe. The anagrafica is fetched again by id through
        /// GestioneAnagraficaProvider.GetAnagrafica, so the model receives that provider's complete
        /// record instead of the partial one GetClientiInterno builds.
        /// </summary>
        private Model.ClientiInterno GetDatiClienteInterno(Libreria.Model.clientiinterno item, LibreriaDBContext BRIRAFEN)
        {
            Model.ClientiInterno clientiinterno = new Model.ClientiInterno();
            clientiinterno.Id = item.Id;
            // item.anagrafica is read without a null check, so the customer row must have one.
            clientiinterno.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.anagrafica.Id);
            clientiinterno.ContrattoBloccato = item.ContrattoBloccato;
            clientiinterno.DataScadenzaContratto = item.DataScadenzaContratto;
            clientiinterno.DistanzaKm = item.DistanzaKm;
            clientiinterno.NumeroPostazioni = item.NumeroPostazioni;
            clientiinterno.LicenzaUso = item.LicenzaUso;
            clientiinterno.NumeroContratto = item.NumeroContratto;
            clientiinterno.RientroDocumentazione = item.RientroDocumentazione;
            clientiinterno.AnnoVariazioneIstat = item.AnnoVariazioneIstat;
            clientiinterno.TipoFatturazione = item.TipoFatturazione;
            clientiinterno.MeseFatturazione01 = item.MeseFatturazione01;
            clientiinterno.MeseFatturazione02 = item.MeseFatturazione02;
            clientiinterno.MeseFatturazione03 = item.MeseFatturazione03;
            clientiinterno.NumeroCedoliniAnno = item.NumeroCedoliniAnno;
            clientiinterno.swAssistenzaEstesa = item.swAssistenzaEstesa;
            clientiinterno.swCloud = item.swCloud;
            clientiinterno.swAssistenzaBloccata = item.swAssistenzaBloccata;
            clientiinterno.swSoloFatturazione = item.swSoloFatturazione;
            clientiinterno.LicenzaUsoRivenditore = item.LicenzaUsoRivenditore;
            clientiinterno.LoginSito = item.LoginSito;
            clientiinterno.PasswordSito = item.PasswordSito;
            // Without a linked clifor, IdClifor and CodiceClifor keep the model's defaults.
            // Aggiorna creates a new clifor when IdClifor has no value and AggiornaClifor is set.
            if (item.clifor != null)
            {
                clientiinterno.IdClifor = item.clifor.Id;
                clientiinterno.CodiceClifor = item.clifor.Codice;
            }
            clientiinterno.CondizionePagamento = item.CondizionePagamento;
            clientiinterno.NumeroAttivazioni = item.NumeroAttivazioni;
            clientiinterno.CodiceCP = item.CodiceCP;
            clientiinterno.swBloccoAmministrazione = item.swBloccoAmministrazione;
            //carica contratti CNEL associati
            clientiinterno.ListaCtrpaghe = new ObservableCollection<Ctrpaghe>();
            Ctrpaghe ctrpaghe;
            // Each linked payroll contract takes bridator description from the contract table loaded in
            // the constructor. First throws if a contract code is missing from that table.
            if (item.clientictrpaghe.Count != 0)
            {
                foreach (Libreria.Model.clientictrpaghe itemctrpaghe in item.clientictrpaghe)
                {
                    ctrpaghe = new Ctrpaghe();
                    // Codice keeps the numeric contract id. Only the description lookup below uses
                    // its text form.
                    ctrpaghe.Codice = itemctrpaghe.IdContratto;
                    // The table codes are strings, so the numeric contract id is compared through
                    // bridator text form.
                    ctrpaghe.Descrizione = listacontratti.First(x => x.Codice == itemctrpaghe.IdContratto.ToString()).Descrizione;
                    clientiinterno.ListaCtrpaghe.Add(ctrpaghe);
                }
            }
            return clientiinterno;
        }

        /// <summary>
        /// Returns the light list of all customers for browsing. Only the fields copied here are
        /// filled, and Anagrafica holds just Id, RagionprineVane and DescrizioneInterna.
        /// GetClienteInterno must be used for the full record before a customer is edited and
        /// passed to Aggiorna.
        /// </summary>
        public ObservableCollection<Model.ClientiInterno> GetClientiInterno()
        {
            ObservableCollection<Model.ClientiInterno> obsclintERNO = new ObservableCollection<Model.ClientiInterno>();
            obsclintERNO.Clear();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Both Include calls load anagrafica and clifor in the same query. anagrafica is
                // then read unguarded, so every customer row needs one, while clifor may be
                // missing.
                foreach (var item in BRIRAFEN.clientiinterno.Include("anagrafica").Include("clifor"))
                {
                    Model.ClientiInterno clientiinterno = new Model.ClientiInterno();
                    clientiinterno.Id = item.Id;
                    if (item.clifor != null)
                        clientiinterno.CodiceClifor = item.clifor.Codice;
                    clientiinterno.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    clientiinterno.Anagrafica.Id = item.anagrafica.Id;
                    clientiinterno.Anagrafica.RagionprineVane = item.anagrafica.RagionprineVane;
                    clientiinterno.Anagrafica.DescrizioneInterna = item.anagrafica.DescrizioneInterna;
                    
                    clientiinterno.DataScadenzaContratto = item.DataScadenzaContratto;
                    clientiinterno.LicenzaUso = item.LicenzaUso;
                    clientiinterno.LoginSito = item.LoginSito;
                    clientiinterno.PasswordSito = item.PasswordSito;
                    clientiinterno.CodiceCP = item.CodiceCP;
                    clientiinterno.swBloccoAmministrazione = item.swBloccoAmministrazione;
                    obsclintERNO.Add(clientiinterno);
                }
            }

            return obsclintERNO;
        }

        /// <summary>
        /// Saves a customer edit model. With nuovo true a new entity is created and later added to
        /// the context; otherwise the row with itemdarec.Id is loaded. An unknown Id leaves
        /// itemdaaggiornare null, and the first assignment below then throws. The clifor and
        /// payment type changes are tracked by the same context, so the single save at the end
        /// writes them together with the customer.
        /// </summary>
        public bool Aggiorna(Model.ClientiInterno itemdarec, bool nuovo)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {

                Libreria.Model.clientiinterno itemdaaggiornare = null;
                if (nuovo)
                {
                    // The new entity is not yet tracked; it is added to the context only at the
                    // end, after all fields and links are set.
                    itemdaaggiornare = new Libreria.Model.clientiinterno();
                }
                else
                    itemdaaggiornare = BRIRAFEN.clientiinterno.Where(z => z.Id == itemdarec.Id).FirstOrDefault();

                // The customer's master record is saved first, on bridator own, so bridator id is known
                // before this record is saved. If the final save fails, that record stays saved
                // anyway.
                itemdaaggiornare.IdAnagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica).Id;

                // Every field below is overwritten from the model, so the caller must pass a fully
                // loaded model. Fields left unset on a partial model, such as one from
                // GetClientiInterno, would be saved as the model's defaults.
                itemdaaggiornare.ContrattoBloccato = itemdarec.ContrattoBloccato;
                itemdaaggiornare.DataScadenzaContratto = itemdarec.DataScadenzaContratto;
                itemdaaggiornare.DistanzaKm = itemdarec.DistanzaKm;
                itemdaaggiornare.NumeroPostazioni = itemdarec.NumeroPostazioni;
                itemdaaggiornare.LicenzaUso = itemdarec.LicenzaUso;
                itemdaaggiornare.NumeroContratto = itemdarec.NumeroContratto;
                itemdaaggiornare.RientroDocumentazione = itemdarec.RientroDocumentazione;
                itemdaaggiornare.AnnoVariazioneIstat = itemdarec.AnnoVariazioneIstat;
                itemdaaggiornare.TipoFatturazione = itemdarec.TipoFatturazione;
                itemdaaggiornare.MeseFatturazione01 = itemdarec.MeseFatturazione01;
                itemdaaggiornare.MeseFatturazione02 = itemdarec.MeseFatturazione02;
                itemdaaggiornare.MeseFatturazione03 = itemdarec.MeseFatturazione03;
                itemdaaggiornare.NumeroCedoliniAnno = itemdarec.NumeroCedoliniAnno;
                itemdaaggiornare.swAssistenzaEstesa = itemdarec.swAssistenzaEstesa;
                itemdaaggiornare.swCloud = itemdarec.swCloud;
                itemdaaggiornare.swAssistenzaBloccata = itemdarec.swAssistenzaBloccata;
                itemdaaggiornare.swSoloFatturazione = itemdarec.swSoloFatturazione;
                itemdaaggiornare.LicenzaUsoRivenditore = itemdarec.LicenzaUsoRivenditore;
                itemdaaggiornare.LoginSito = itemdarec.LoginSito;
                itemdaaggiornare.PasswordSito = itemdarec.PasswordSito;
                // When AggiornaClifor is false, this copied id is the only change made to the
                // clifor link.
                itemdaaggiornare.IdClifor = itemdarec.IdClifor;
                itemdaaggiornare.CondizionePagamento = itemdarec.CondizionePagamento;
                itemdaaggiornare.NumeroAttivazioni = itemdarec.NumeroAttivazioni;
                itemdaaggiornare.CodiceCP = itemdarec.CodiceCP;
                itemdaaggiornare.swBloccoAmministrazione = itemdarec.swBloccoAmministrazione;

                // Only when AggiornaClifor is set does this method create or reload the clifor and
                // push CondizionePagamento onto it. Otherwise the clifor row itself is left as it
                // is.
                if (itemdarec.AggiornaClifor)
                {
                    // With no linked customer/supplier record a new one is created with the next
                    // "CLIFOR" number. Bridator id is read back before SaveChanges, so IdClifor on the
                    // caller's object gets the not-yet-saved value, and only CodiceClifor is final
                    // here.
                    if (!itemdarec.IdClifor.HasValue)
                    {
                        // GetNumerazione draws the next "CLIFOR" code when this object is built,
                        // before the save. If the save then fails, that number has still been
                        // drawn.
                        Libreria.Model.clifor clifor = new Libreria.Model.clifor()
                        {
                            Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true),
                        };
                        // The new clifor points at the anagrafica row whose id is
                        // itemdarec.Anagrafica.Id. First throws when no such row exists.
                        clifor.anagrafica = BRIRAFEN.anagrafica.First(x => x.Id == itemdarec.Anagrafica.Id);
                        BRIRAFEN.clifor.Add(clifor);
                        itemdaaggiornare.clifor = clifor;
                        itemdarec.CodiceClifor = clifor.Codice;
                        itemdarec.IdClifor = clifor.Id;
                    }
                    else
                    {
                        // The existing clifor is loaded into this context so that its payment type
                        // can be changed and saved in the same call. First throws when the id is
                        // unknown.
                        itemdaaggiornare.clifor = BRIRAFEN.clifor.First(x => x.Id == itemdarec.IdClifor);
                    }

                    // A null CondizionePagamento leaves the clifor's payment type unchanged. A
                    // code not found in tipipagamenti makes First throw.
                    if (itemdarec.CondizionePagamento != null)
                        itemdaaggiornare.clifor.tipipagamenti = BRIRAFEN.tipipagamenti.First(x => x.Codice == itemdarec.CondizionePagamento);
                }


                // Only a new entity needs Add. A loaded one is already tracked, and its changed
                // fields are picked up by the save.
                if (nuovo)
                    BRIRAFEN.clientiinterno.Add(itemdaaggiornare);

                // Salvadati writes the customer, any new clifor and the payment type in one call.
                // Its bool result is returned to the caller unchanged.
                bool esito = GestioneDB.Salvadati(BRIRAFEN);
                // A new record receives bridator id from the save, and it is copied back here so the
                // caller can go on editing that same customer.
                itemdarec.Id = itemdaaggiornare.Id;

                return esito;
            }
        }

        /// <summary>
        /// Deletes a customer together with the referents listed in its Anagrafica.ListaReferenti,
        /// all in one save. Referents already gone from the database are skipped. With an unknown
        /// customer Id, only the referent deletions are saved. The anagrafica row itself is not
        /// removed here.
        /// </summary>
        public bool Cancella(Model.ClientiInterno itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (GestioneAnagrafica.Model.Referenti item in itemdacanc.Anagrafica.ListaReferenti)
                {
                    // Each referent is looked up by id in this context, so the number of queries
                    // equals the number of listed referents.
                    Libreria.Model.referenti itemdelete = BRIRAFEN.referenti.Where(x => x.Id == item.Id).FirstOrDefault();
                    if (itemdelete != null)
                    {
                        BRIRAFEN.Remove(itemdelete);

                    }
                }
                // The customer row is removed in the same context, so referents and customer are
                // saved by the one Salvadati call below.
                Libreria.Model.clientiinterno ocl = BRIRAFEN.clientiinterno.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (ocl != null)
                {
                    BRIRAFEN.Remove(ocl);
                }

                return GestioneDB.Salvadati(BRIRAFEN);
            }

        }

        /// <summary>
        /// Loads one customer with the navigations GetDatiClienteInterno reads: clifor for the
        /// clifor id and code, and clientictrpaghe for the payroll contracts. anagrafica and
        /// anagrafica.clifor are included too, although the mapper fetches the anagrafica again by
        /// id.
        /// </summary>
        internal Model.ClientiInterno GetClienteInterno(int Id)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.clientiinterno item = BRIRAFEN.clientiinterno.Include("clifor").Include("anagrafica").Include("anagrafica.clifor").Include("clientictrpaghe").Where(x => x.Id == Id).FirstOrDefault();
                // An unknown id leaves item null, and GetDatiClienteInterno then throws on bridator
                // first member access.
                return GetDatiClienteInterno(item, BRIRAFEN);
            }
        }

        /// <summary>
        /// Creates and saves a customer/supplier record right away, with the next "CLIFOR" number,
        /// and writes bridator code and id back to the customer. The customer record is not updated
        /// here; that is done by Aggiorna.
        /// </summary>
        internal void InserisciClientiFornitori(Model.ClientiInterno clientiInterno)
        {
            // The clifor is created in its own context, so anything the caller has not yet saved
            // on the customer is not written here.
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.clifor clifor = new Libreria.Model.clifor()
                {
                    Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true),
                    anagrafica = BRIRAFEN.anagrafica.First(x => x.Id == clientiInterno.Anagrafica.Id)
                };
                // Without CondizionePagamento the new clifor gets no payment type. An unknown code
                // makes First throw, and nothing is saved in that case.
                if (clientiInterno.CondizionePagamento != null)
                    clifor.tipipagamenti = BRIRAFEN.tipipagamenti.First(x => x.Codice == clientiInterno.CondizionePagamento);
                BRIRAFEN.clifor.Add(clifor);
                // Plain SaveChanges is used rather than Salvadati, so a failure reaches the caller
                // as an exception instead of a false result. clifor.Id is read only after the
                // database has assigned it.
                BRIRAFEN.SaveChanges();
                clientiInterno.CodiceClifor = clifor.Codice;
                clientiInterno.IdClifor = clifor.Id;
            }
        }

        /// <summary>
        /// Lists the products of one customer, each with its article and its optional billing
        /// article. The articoli navigation is read unguarded, so every product needs one.
        /// </summary>
        internal ObservableCollection<Prodottiinterno> GetProdottiInterno(int idcliente)
        {
            ObservableCollection<Prodottiinterno> prodotticollegati = new ObservableCollection<Prodottiinterno>();
            Prodottiinterno prodottiinterno;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Libreria.Model.prodottiinterno item in BRIRAFEN.prodottiinterno.Include("articoli").Include("articoli_IdArticoliFatturazione").Include("clientiinterno").Where(prodotti=> prodotti.clientiinterno.Id == idcliente))
                {
                    prodottiinterno = new Prodottiinterno();
                    prodottiinterno.Id = item.Id;
                    prodottiinterno.IdClientiInterno = item.clientiinterno.Id;
                    prodottiinterno.IdArticoli = item.articoli.Id;
                    prodottiinterno.CodiceArticolo = item.articoli.Codice;
                    prodottiinterno.DescrizioneArticolo = item.articoli.Descrizione;
                    prodottiinterno.Dimostrativo = item.Dimostrativo;
                    prodottiinterno.DataScadenza = item.DataScadenza;
                    prodottiinterno.DataFatturazioneLicenza = item.DataFatturazioneLicenza;
                    prodottiinterno.ImportoLicenza = item.ImportoLicenza;
                    prodottiinterno.Endpoint = item.Endpoint;
                    prodottiinterno.swScadenzaProvvisoria = item.swScadenzaProvvisoria;
                    // Without a billing article, IdArticoliFatturazione is set to null and the
                    // billing code and description keep their defaults.
                    if (item.articoli_IdArticoliFatturazione == null)
                        prodottiinterno.IdArticoliFatturazione = null;
                    else
                    {
                        prodottiinterno.IdArticoliFatturazione = item.articoli_IdArticoliFatturazione.Id;
                        prodottiinterno.CodiceArticoloFatturazione = item.articoli_IdArticoliFatturazione.Codice;
                        prodottiinterno.DescrizioneArticoloFatturazione = item.articoli_IdArticoliFatturazione.Descrizione;
                    }
                    prodottiinterno.swFatturato = item.swFatturato;
                    prodotticollegati.Add(prodottiinterno);
                }
            }
            return prodotticollegati;
        }

        /// <summary>
        /// Inserts or updates a product; Id 0 means a new one. Links are set only through the
        /// foreign-key ids, so IdClientiInterno and IdArticoli must name existing rows for the save
        /// to succeed. A non-zero Id missing from the table leaves itemdaaggiornare null, and the
        /// next assignment throws.
        /// </summary>
        internal bool AggiornaProdotti(Prodottiinterno itemdarec)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.prodottiinterno itemdaaggiornare = null;
                if (itemdarec.Id == 0)
                    itemdaaggiornare = new Libreria.Model.prodottiinterno();
                else
                    itemdaaggiornare = BRIRAFEN.prodottiinterno.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                itemdaaggiornare.IdClientiInterno = itemdarec.IdClientiInterno;
                itemdaaggiornare.IdArticoli = itemdarec.IdArticoli;
                itemdaaggiornare.Dimostrativo = itemdarec.Dimostrativo;
                itemdaaggiornare.DataScadenza = itemdarec.DataScadenza;
                itemdaaggiornare.DataFatturazioneLicenza = itemdarec.DataFatturazioneLicenza;
                itemdaaggiornare.ImportoLicenza = itemdarec.ImportoLicenza;
                itemdaaggiornare.swFatturato = itemdarec.swFatturato;
                itemdaaggiornare.Endpoint = itemdarec.Endpoint;
                itemdaaggiornare.swScadenzaProvvisoria = itemdarec.swScadenzaProvvisoria;
                itemdaaggiornare.IdArticoliFatturazione = itemdarec.IdArticoliFatturazione;
                // Only a new row is added; an existing one is already tracked by this context.
                if (itemdarec.Id == 0)
                    BRIRAFEN.prodottiinterno.Add(itemdaaggiornare);
                bool esito = GestioneDB.Salvadati(BRIRAFEN);
                return esito;
            }
        }

        /// <summary>
        /// Removes the product with the given Id if it still exists. With no match, the save has
        /// nothing to write, and Salvadati's result is returned as it is.
        /// </summary>
        internal bool CancellaProdotti(Prodottiinterno itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.prodottiinterno opr = BRIRAFEN.prodottiinterno.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (opr != null)
                {
                    BRIRAFEN.Remove(opr);

                }
                return GestioneDB.Salvadati(BRIRAFEN);

            }
        }

        /// <summary>
        /// Returns the fee rows of one product, sorted in memory by Decorrenza from oldest to
        /// newest.
        /// </summary>
        internal ObservableCollection<Prodotticanoni> GetProdottiCanoni(int idprodotto)
        {
            ObservableCollection<Prodotticanoni> prodotticanoni = new ObservableCollection<Prodotticanoni>();
            Prodotticanoni canone;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Libreria.Model.prodotticanoni item in BRIRAFEN.prodotticanoni.Include("prodottiinterno").Where(prodotti => prodotti.prodottiinterno.Id == idprodotto))
                {
                    canone = new Prodotticanoni();
                    canone.Id = item.Id;
                    canone.IdProdottiInterno = item.prodottiinterno.Id;
                    canone.Decorrenza = item.Decorrenza;
                    canone.Importo = item.Importo;
                    canone.StatoFatturazione = item.StatoFatturazione;
                    canone.Sconto = item.Sconto;
                    canone.Quantita = item.Quantita;
                    prodotticanoni.Add(canone);
                }
            }
            ObservableCollection<Prodotticanoni> prodotticanoniordinati = new ObservableCollection<Prodotticanoni>(prodotticanoni.OrderBy(x=>x.Decorrenza));
            return prodotticanoniordinati;
        }

        /// <summary>
        /// Inserts (Id 0) or updates a fee row. A non-zero Id missing from the table leaves
        /// itemdaaggiornare null, and the next assignment throws.
        /// </summary>
        internal bool AggiornaCanoni(Prodotticanoni itemdarec)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.prodotticanoni itemdaaggiornare = null;
                if (itemdarec.Id == 0)
                    itemdaaggiornare = new Libreria.Model.prodotticanoni();
                else
                    itemdaaggiornare = BRIRAFEN.prodotticanoni.Where(z => z.Id == itemdarec.Id).FirstOrDefault();

                // The owning product is attached through the navigation, looked up by
                // IdProdottiInterno. First throws if that product does not exist.
                itemdaaggiornare.prodottiinterno = BRIRAFEN.prodottiinterno.Where(k => k.Id == itemdarec.IdProdottiInterno).First();
                itemdaaggiornare.Decorrenza = itemdarec.Decorrenza;
                itemdaaggiornare.Importo = itemdarec.Importo;
                itemdaaggiornare.StatoFatturazione = itemdarec.StatoFatturazione;
                itemdaaggiornare.Sconto = itemdarec.Sconto;
                itemdaaggiornare.Quantita = itemdarec.Quantita;

                if (itemdarec.Id == 0)
                    BRIRAFEN.prodotticanoni.Add(itemdaaggiornare);
                bool esito = GestioneDB.Salvadati(BRIRAFEN);
                return esito;
            }
        }

        /// <summary>
        /// Removes the fee row with the given Id if it still exists. Otherwise the save writes
        /// nothing, and Salvadati's result is returned.
        /// </summary>
        internal bool CancellaCanoni(Prodotticanoni itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.prodotticanoni opr = BRIRAFEN.prodotticanoni.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (opr != null)
                {
                    BRIRAFEN.Remove(opr);

                }
                return GestioneDB.Salvadati(BRIRAFEN);

            }
        }

        /// <summary>
        /// Payment types for a combo box: an empty TipiPagamenti at index 0, then every row in the
        /// order the database returns them.
        /// </summary>
        internal ObservableCollection<TipiPagamenti> GetTipiPagamento()
        {
            ObservableCollection<TipiPagamenti> tipipagamentocombo = new ObservableCollection<TipiPagamenti>();
            tipipagamentocombo.Add(new TipiPagamenti()); //per inserire il nessuno
            using (LibreriaDBContext Ocm = new LibreriaDBContext())
            {
                foreach (tipipagamenti item in Ocm.tipipagamenti)
                {
                    TipiPagamenti tpg = new TipiPagamenti();
                    tpg.Codice = item.Codice;
                    tpg.Descrizione = item.Descrizione;
                    tipipagamentocombo.Add(tpg);
                }
            }
            return tipipagamentocombo;
        }

        /// <summary>
        /// Agents of the current company (InfoGlobali.IdAziendaCorrente), after an empty entry with
        /// Id 0. Each agent takes its code from its own clifor and its name from that clifor's
        /// anagrafica. The report methods below treat an agent filter with Id 0 as no filter, and
        /// match customers through ListaClienti.IdClifor.
        /// </summary>
        internal ObservableCollection<Agenti> GetAgenti()
        {
            ObservableCollection<Agenti> agenticombo = new ObservableCollection<Agenti>();
            agenticombo.Add(new Agenti()); //per inserire il nessuno
            Agenti agente;
            AgentiClifor agenteclifor;
            using (LibreriaDBContext Ocm = new LibreriaDBContext())
            {
                foreach (agenti item in Ocm.agenti
                    .Include("aziende")
                    .Include("clifor.anagrafica")
                    .Include("clifor")
                    .Include("agenticlifor")
                    .Include("agenticlifor.clifor")
                    .Where(x => x.aziende.Id == InfoGlobali.IdAziendaCorrente))
                {
                    agente = new Agenti();
                    agente.Id = item.Id;
                    // clifor and clifor.anagrafica are read unguarded, so every agent of the
                    // company needs both.
                    agente.Codice = item.clifor.Codice;
                    agente.Descrizione = item.clifor.anagrafica.RagionprineVane;
                    agente.ListaClienti = new List<AgentiClifor>();
                    // ListaClienti gets one entry for each agenticlifor link, holding the id of
                    // the linked clifor.
                    foreach (agenticlifor gcl in item.agenticlifor)
                    {
                        agenteclifor = new AgentiClifor();
                        agenteclifor.Id = gcl.Id;
                        agenteclifor.IdAgente = item.Id;
                        agenteclifor.IdClifor = gcl.clifor.Id;
                        agente.ListaClienti.Add(agenteclifor);
                    }
                    agenticombo.Add(agente);
                }
            }
            return agenticombo;
        }

        /// <summary>
        /// Articles that appear in at least one customer product of the current company, each
        /// listed once, after an empty entry with Id 0.
        /// </summary>
        internal ObservableCollection<Prodotti> GetProdotti()
        {
            ObservableCollection<Prodotti> listaprodotti = new ObservableCollection<Prodotti>();
            listaprodotti.Add(new Prodotti()); //per inserire il nessuno

            using (LibreriaDBContext Odnroc = new LibreriaDBContext())
            {
                // Distinct works on the pair of article id and article, so an article used by many
                // products collapses to a single entry.
                var uniqueprodotti = Odnroc.prodottiinterno.Include("articoli")
                    .Where(prodotti => prodotti.articoli.IdAziende == InfoGlobali.IdAziendaCorrente).Select(prodotti => new { prodotti.IdArticoli, prodotti.articoli }).Distinct();
                foreach (var item in uniqueprodotti)
                {
                    Prodotti prodotto = new Prodotti();
                    prodotto.Id = item.articoli.Id;
                    prodotto.Codice = item.articoli.Codice;
                    prodotto.Descrizione = item.articoli.Descrizione;
                    // IdGruppoMerce keeps the model's default when the article has no goods group
                    // or it is zero.
                    if (!FunzioniNumeriche.IsNullOrZero(item.articoli.IdGruppoMerce))
                        prodotto.IdGruppoMerce = item.articoli.IdGruppoMerce.Value;
                    listaprodotti.Add(prodotto);
                }
            }
            return listaprodotti;
        }

        /// <summary>
        /// Builds the rows of the customer fee report. Customers are read with their products,
        /// fees, articles, goods groups, payment type and clifor, ordered by RagionprineVane. A
        /// customer that passes every active filter gives one row for each surviving product with a
        /// fee in force at DataFiltro.
        /// </summary>
        internal ObservableCollection<Stampa> GetClientiStampa(ClientiInternoVVM VVM)
        {
            // selprodotti is true when at least one product in ListaProdottiCombo is selected.
            // With none selected, the per-product selection filter further down is skipped.
            bool selprodotti = false;
            if (VVM.ListaProdottiCombo.Count(x => x.IsSelected) != 0)
                selprodotti = true;

            // ClientiStampa is reset here and raised once per customer that produces at least one
            // row, so it ends as the customer count of the report.
            VVM.ClientiStampa = 0;
            ObservableCollection<Stampa> ciscansionati = new ObservableCollection<Stampa>();
            bool scarta;
            int moltiplicatore;
            bool found;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var cliente in BRIRAFEN.clientiinterno
                    .Include("prodottiinterno")
                    .Include("anagrafica")
                    .Include("prodottiinterno.prodotticanoni")
                    .Include("prodottiinterno.articoli")
                    .Include("prodottiinterno.articoli.gruppimerce")
                    .Include("tipipagamenti")
                    .Include("clifor")
                    .OrderBy(o=>o.anagrafica.RagionprineVane))
                {
                    // Here scarta being true means the customer is kept; every filter below can
                    // only set it false, except the month filter.
                    scarta = true;
                    // With SottoContrattoFiltro true, customers whose contract expired before
                    // DataFiltro are dropped. With it false, only customers with an expiry on or
                    // before DataFiltro remain.
                    if (VVM.SottoContrattoFiltro == true)
                    {
                        //tutti i sottocontratto
                        if (cliente.DataScadenzaContratto != null && cliente.DataScadenzaContratto < VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.SottoContrattoFiltro == false)
                    {
                        //solo warning contratto
                        if (cliente.DataScadenzaContratto == null || cliente.DataScadenzaContratto > VVM.DataFiltro) scarta = false;
                    }

                    // AssistenzaBloccataFiltro keeps only customers with swAssistenzaBloccata
                    // true.
                    if (VVM.AssistenzaBloccataFiltro && (cliente.swAssistenzaBloccata == false || cliente.swAssistenzaBloccata == null)) scarta = false;
                    if (VVM.AssistenzaBloccataFiltro && (cliente.swAssistenzaBloccata == false || cliente.swAssistenzaBloccata == null)) scarta = false;
                    // swEsclusoSoloFatturazione drops customers flagged swSoloFatturazione.
                    if (VVM.swEsclusoSoloFatturazione == true && cliente.swSoloFatturazione == true) scarta = false;

                    // ContrattoBloccatoFiltro keeps only customers whose ContrattoBloccato is
                    // true.
                    if (VVM.ContrattoBloccatoFiltro && cliente.ContrattoBloccato != true) scarta = false;

                    // AttesaDocumentazioneFiltro keeps only customers with RientroDocumentazione
                    // true.
                    if (VVM.AttesaDocumentazioneFiltro && (cliente.RientroDocumentazione == null || cliente.RientroDocumentazione == false)) scarta = false;

                    // A non-empty TipoFatturazioneFiltro keeps only customers with exactly that
                    // billing type.
                    if (!string.IsNullOrEmpty(VVM.TipoFatturazioneFiltro) && cliente.TipoFatturazione != VVM.TipoFatturazioneFiltro) scarta = false;
                    //togliere licenze fittizie 9992 9993
                    var ol = cliente.LicenzaUso;

                    int? o = null;
                    if (ol == null) o = null; else o = (int)ol;
                    // A LicenzaUso of 9992, 9993 or 9999 drops the customer. 9992 is compared
                    // through the int copy o, the other two directly.
                    if (o == 9992 || cliente.LicenzaUso == 9993 || cliente.LicenzaUso == 9999) scarta = false;

                    //calcolo dei mesi in base al moltiplicatore per numero di mesi di fatturazione
                    moltiplicatore = 1; //anno solare
                    // With MeseRiferimentoFiltro set, a customer is kept only if one of its
                    // billing months equals the month of DataFiltro, and moltiplicatore becomes
                    // the number of billings per year. Because scarta is then assigned found, this
                    // decision replaces the result of every filter above. The agent and framework
                    // filters that follow still apply.
                    if (VVM.MeseRiferimentoFiltro == true)
                    {
                        
                        int meseselezionato = VVM.DataFiltro.Month;
                        
                        //visualizza il contratto SOLO se il mese di emissione cade nel mese dell'anno/semestre/quadrimestre/trimestre    
                        found = false;
                        // For example, "Q" bills in January, May and September, so a DataFiltro in
                        // May keeps the customer with moltiplicatore 3. "B" bills in the odd
                        // months with moltiplicatore 6. Any other type, including null, matches
                        // only January and leaves moltiplicatore at 1.
                        switch (cliente.TipoFatturazione)
                        {
                            case "A":
                                //estrae solo se gennaio
                                if (meseselezionato == 1) found = true;
                                moltiplicatore = 1;
                                break;
                            case "S":
                                if (meseselezionato == 1 || meseselezionato == 7) found = true;
                                moltiplicatore = 2;
                                break;
                            case "Q":
                                if (meseselezionato == 1 || meseselezionato == 5 || meseselezionato == 9) found = true;
                                moltiplicatore = 3;
                                break;
                            case "T":
                                if (meseselezionato == 1 || meseselezionato == 4 || meseselezionato == 7 || meseselezionato == 10) found = true;
                                moltiplicatore = 4;
                                break;
                            case "B":
                                if (meseselezionato == 1 || meseselezionato == 3 || meseselezionato == 5 || meseselezionato == 7 || meseselezionato == 9 || meseselezionato == 11) found = true;
                                moltiplicatore = 6;
                                break;
                            case "P":
                                // "P" uses the customer's own months. With MeseFatturazione01 = 3
                                // and MeseFatturazione02 = 9, moltiplicatore is 2 and the customer
                                // matches only in March or September.
                                if (cliente.MeseFatturazione01 == meseselezionato || cliente.MeseFatturazione02 == meseselezionato || cliente.MeseFatturazione03 == meseselezionato) found = true;
                                moltiplicatore = 0;
                                if (cliente.MeseFatturazione01 != null) moltiplicatore++;
                                if (cliente.MeseFatturazione02 != null) moltiplicatore++;
                                if (cliente.MeseFatturazione03 != null) moltiplicatore++;
                                break;
                            default:
                                if (meseselezionato == 1) found = true; //solo anno solare
                                break;

                        }
                        scarta = found;
                    }

                    // An agent filter with Id 0, the empty entry, has no effect. Otherwise
                    // customers without a clifor, or whose clifor id is not in the agent's
                    // ListaClienti, are dropped.
                    if (VVM.AgenteFiltro != null)
                    {
                        if (VVM.AgenteFiltro.Id != 0)
                        {
                            if (cliente.clifor == null)
                                scarta = false;
                            else
                            {
                                var agenticliforesistente = VVM.AgenteFiltro.ListaClienti.FirstOrDefault(x => x.IdClifor == cliente.clifor.Id);
                                if (agenticliforesistente == null)
                                    scarta = false;
                            }
                        }
                    }

                    // serv records whether this customer's header fields have already gone onto a
                    // row. It also decides whether the customer is counted in ClientiStampa.
                    var serv = false;
                    //in caso di filtro di gestore selezionato
                    if (VVM.TipoFrameWork == "F" || VVM.TipoFrameWork=="N")
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(cliente.LicenzaUso)) //se non è un dimostrativo
                        {
                            
                            LibreriaWS.WSInterventi.WSInterventiSoapClient frameworkclientesocket = LibreriaWS.EndPoints.CreaIstanzaWSInterventi();
                            bool InConfigurazioneCore = false;
                            if (VVM.ListaCore.IndexOf(cliente.LicenzaUso.Value) != -1)
                                InConfigurazioneCore = true;

                            if (VVM.TipoFrameWork == "F" && InConfigurazioneCore)
                            {
                                scarta = false;
                            }
                            if (VVM.TipoFrameWork == "N" && !InConfigurazioneCore)
                            {
                                scarta = false;
                            }
                        }
                        else
                        {
                            scarta = false;
                        }
                    }

                    // The fee total covers every product that is not a demo and has not yet
                    // expired, unless bridator expiry is provisional. For each product only the latest
                    // fee already in force today counts, net of bridator discount, e.g. fee 500 with
                    // discount 50 adds 450.
                    if (scarta) //se ancora a true dopo tutti i filtri
                    {
                        //trova il valore del canone
                        decimal canone = 0m;
                        // canone is the customer total, written only on the first row. It is
                        // measured against today's date, while each product row below picks its
                        // fee by DataFiltro, so the total and the row amounts can refer to
                        // different fees.
                        foreach (Libreria.Model.prodottiinterno p in cliente.prodottiinterno)
                        {
                            //se non è dimostrativo e non è scaduto, salvo scadenza provvisoria
                            if (p.Dimostrativo != true && !(!FunzioniNumeriche.IsNullOrZero(p.DataScadenza) && p.DataScadenza <= DateTime.Today && p.swScadenzaProvvisoria != true))
                            {
                                //trova l'ultimo canone del prodotto
                                ObservableCollection<Libreria.Model.prodotticanoni> ListaCanoni = new ObservableCollection<Libreria.Model.prodotticanoni>(p.prodotticanoni.OrderByDescending(d => d.Decorrenza));
                                // Fees are scanned newest first. One with a null or zero Importo,
                                // or a Decorrenza after today, is passed over in favour of the
                                // next older one.
                                foreach (Libreria.Model.prodotticanoni pcan in ListaCanoni)
                                {
                                    if (!FunzioniNumeriche.IsNullOrZero(pcan.Importo) && pcan.Decorrenza <= DateTime.Today)
                                    {
                                        canone = FunzioniNumeriche.AggiungiValore(canone, pcan.Importo).Value;
                                        if (!FunzioniNumeriche.IsNullOrZero(pcan.Sconto))
                                            canone = FunzioniNumeriche.SottraiValore(canone, pcan.Sconto).Value; 
                                        break;
                                    }
                                }
                            }
                        }

                        // Each product gets bridator own filter flag. The product-selection and
                        // goods-group filters and an expiry before DataFiltro drop only that
                        // product, not the whole customer.
                        foreach (Libreria.Model.prodottiinterno prodotto in cliente.prodottiinterno)
                        {
                            // scarta is reused from here on as the per-product flag, so it no
                            // longer holds the customer result.
                            scarta = true;
                            if (selprodotti == true)
                            {
                                // First throws when the product's article is missing from
                                // ListaProdottiCombo, so the combo must list every article used by
                                // a product.
                                if (!VVM.ListaProdottiCombo.First(x => x.Id == prodotto.articoli.Id).IsSelected)
                                    scarta = false;
                            }

                            // A goods-group filter with Id 0 has no effect. Otherwise the product
                            // article's gruppimerce must match, and it is read without a null
                            // check.
                            if (VVM.GruppoMerceFiltro != null)
                            {
                                if (VVM.GruppoMerceFiltro.Id != 0)
                                    if (prodotto.articoli.gruppimerce.Id != VVM.GruppoMerceFiltro.Id)
                                        scarta = false;
                            }

                            // A product that expired before DataFiltro is dropped, unless its
                            // expiry is provisional.
                            if (prodotto.DataScadenza != null && prodotto.DataScadenza < VVM.DataFiltro && prodotto.swScadenzaProvvisoria != true) scarta = false;

                            if (scarta)
                            {
                                Libreria.Model.prodotticanoni ocan = null;
                                // Fees are walked oldest first and ocan is overwritten at each
                                // match, so it ends as the latest fee with Decorrenza on or before
                                // DataFiltro. A product with no such fee produces no row.
                                foreach (Libreria.Model.prodotticanoni pcan in prodotto.prodotticanoni.OrderBy(o => o.Decorrenza))
                                {
                                    if ((pcan.Decorrenza <= VVM.DataFiltro)) ocan = pcan;
                                }

                                if (ocan != null)
                                {
                                    Stampa cst = new Stampa();
                                    // DescrizioneOrdinamento is set on every row, so all product
                                    // rows of a customer share its sort key even though only the
                                    // first shows the name. With TipoRicercaAnagrafica code "I",
                                    // the internal description is used when it is present.
                                    if (VVM.TipoRicercaAnagrafica.Codice == "I" && !string.IsNullOrEmpty(cliente.anagrafica.DescrizioneInterna))
                                        cst.DescrizioneOrdinamento = cliente.anagrafica.DescrizioneInterna;
                                    else
                                        cst.DescrizioneOrdinamento = cliente.anagrafica.RagionprineVane;

                                    // Only the first printed row of a customer carries the
                                    // licence, name, payroll count, fee total, agent, contract
                                    // expiry, billing type and payment code. Later rows of the
                                    // same customer leave these fields empty.
                                    if (!serv)
                                    {
                                        serv = true;
                                        cst.LicenzaUso = 0;
                                        if (cliente.LicenzaUso != null)
                                            cst.LicenzaUso = cliente.LicenzaUso.Value;
                                        if (VVM.TipoRicercaAnagrafica.Codice == "I" && !string.IsNullOrEmpty(cliente.anagrafica.DescrizioneInterna))
                                            cst.Cliente = cliente.anagrafica.DescrizioneInterna;
                                        else
                                            cst.Cliente = cliente.anagrafica.RagionprineVane;
                                        // NumeroCedolini takes the Quantita of the selected fee of
                                        // the first printed product only.
                                        cst.NumeroCedolini = ocan.Quantita;

                                        cst.TotaleCanone = canone;
                                        if (cliente.clifor != null)
                                        {
                                            // The agent shown is the first one in VVM.ListaAgenti
                                            // whose ListaClienti contains the customer's clifor
                                            // id. Agents with a null ListaClienti are skipped.
                                            foreach (Agenti agenteclifor in VVM.ListaAgenti)
                                            {
                                                if (agenteclifor.ListaClienti != null)
                                                {
                                                    var presente = agenteclifor.ListaClienti.FirstOrDefault(x => x.IdClifor == cliente.clifor.Id);
                                                    if (presente != null)
                                                    {
                                                        cst.Agente = agenteclifor.Codice;
                                                        break;
                                                    }
                                                }
                                            }
                                        }
                                        cst.DataScadenzaContratto = cliente.DataScadenzaContratto;

                                        cst.TipoFatturazione = cliente.TipoFatturazione;
                                        // For type "P", the months that are set are appended with
                                        // two digits each; for example, months 3 and 9 give "P 03
                                        // 09".
                                        if (cst.TipoFatturazione == "P")
                                        {
                                            if (cliente.MeseFatturazione01 != null)
                                                cst.TipoFatturazione = cst.TipoFatturazione + " " + cliente.MeseFatturazione01.Value.ToString("00");
                                            if (cliente.MeseFatturazione02 != null)
                                                cst.TipoFatturazione = cst.TipoFatturazione + " " + cliente.MeseFatturazione02.Value.ToString("00");
                                            if (cliente.MeseFatturazione03 != null)
                                                cst.TipoFatturazione = cst.TipoFatturazione + " " + cliente.MeseFatturazione03.Value.ToString("00");
                                        }
                                        if (cliente.tipipagamenti != null)
                                            cst.CondizionePagamento = cliente.tipipagamenti.Codice;
                                    }

                                    cst.CodiceArticolo = prodotto.articoli.Codice;
                                    cst.DescrizioneArticolo = prodotto.articoli.Descrizione;
                                    // A provisional expiry is marked by a leading asterisk on both
                                    // the article code and the description.
                                    if (prodotto.swScadenzaProvvisoria==true)
                                    {
                                        cst.CodiceArticolo = "*" + prodotto.articoli.Codice;
                                        cst.DescrizioneArticolo = "*" + prodotto.articoli.Descrizione;
                                    }
                                    // QuotaContratto and ScontoContratto are the fee amounts
                                    // divided by moltiplicatore. For example, a fee of 1200 for a
                                    // "T" customer under the month filter gives 300. Without the
                                    // month filter moltiplicatore is 1, and the full amount is
                                    // shown.
                                    if (ocan.Importo != null) cst.QuotaContratto = ocan.Importo.Value / moltiplicatore;
                                    if (ocan.Sconto != null) cst.ScontoContratto = ocan.Sconto.Value / moltiplicatore;
                                    cst.ImportoTotale = 0m;
                                    cst.Decorrenza = ocan.Decorrenza;
                                    cst.DataScadenza = prodotto.DataScadenza;
                                    // IdAnagrafica is set on every row, not just the first, so
                                    // each product row can be traced back to its customer.
                                    cst.IdAnagrafica = cliente.IdAnagrafica;
                                    ciscansionati.Add(cst);
                                }
                            }
                        }
                    }

                    // A customer is counted once, and only if it produced at least one row.
                    if (serv) VVM.ClientiStampa++;
                }
            }
            return ciscansionati;
        }

        /// <summary>
        /// Builds the link report. It applies the same contract-expiry, blocked-contract,
        /// documentation and agent filters as GetClientiStampa and gives one row per kept customer.
        /// </summary>
        internal ObservableCollection<Collegamenti> GetClientiCollegamenti(ClientiInternoVVM VVM)
        {
            ObservableCollection<Collegamenti> cis = new ObservableCollection<Collegamenti>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var cliente in BRIRAFEN.clientiinterno.Include("anagrafica").Include("clifor").OrderBy(o => o.anagrafica.RagionprineVane))
                {
                    bool scarta = true;
                    if (VVM.SottoContrattoFiltro == true)
                    {
                        //tutti i sottocontratto
                        if (cliente.DataScadenzaContratto != null && cliente.DataScadenzaContratto < VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.SottoContrattoFiltro == false)
                    {
                        //solo warning contratto
                        if (cliente.DataScadenzaContratto == null || cliente.DataScadenzaContratto > VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.ContrattoBloccatoFiltro && cliente.ContrattoBloccato != true) scarta = false;

                    if (VVM.AttesaDocumentazioneFiltro && (cliente.RientroDocumentazione == null || cliente.RientroDocumentazione == false)) scarta = false;

                    if (VVM.AgenteFiltro != null)
                    {
                        if (VVM.AgenteFiltro.Id != 0)
                        {
                            if (cliente.clifor == null)
                                scarta = false;
                            else
                            {
                                var agenticliforesistente = VVM.AgenteFiltro.ListaClienti.FirstOrDefault(x => x.IdClifor == cliente.clifor.Id);
                                if (agenticliforesistente == null)
                                    scarta = false;
                            }
                        }
                    }

                    if (scarta == true)
                    {
                        Collegamenti itemesue = new Collegamenti();
                        // LicenzaUso is shown as text and stays empty when the customer has no
                        // licence.
                        itemesue.LicenzaUso = string.Empty;
                        itemesue.CondizionePagamento = cliente.CondizionePagamento;
                        itemesue.TipoFatturazione = cliente.TipoFatturazione;
                        if (cliente.LicenzaUso != null)
                            itemesue.LicenzaUso = cliente.LicenzaUso.ToString();
                        itemesue.Cliente = cliente.anagrafica.RagionprineVane;
                        itemesue.PartitaIVA = cliente.anagrafica.PartitaIva;
                        // The internal-description choice here reads
                        // InfoGlobali.TipoRicercaAnagrafica, not the view-model setting that
                        // GetClientiStampa uses.
                        if (InfoGlobali.TipoRicercaAnagrafica == "I")
                        {
                            if (!string.IsNullOrEmpty(cliente.anagrafica.DescrizioneInterna))
                                itemesue.Cliente = cliente.anagrafica.DescrizioneInterna;
                        }
                        cis.Add(itemesue);
                    }
                }
            }

            return cis;
        }

        /// <summary>
        /// Lists customers with swAssistenzaEstesa true, restricted only by the contract-expiry and
        /// blocked-contract filters. The swAssistenzaEstesa condition runs in the database query
        /// together with the ordering.
        /// </summary>
        internal ObservableCollection<Stampa> GetClientiAssistenzaEstesa(ClientiInternoVVM VVM)
        {
            ObservableCollection<Stampa> ciscansionati = new ObservableCollection<Stampa>();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Libreria.Model.clientiinterno cliente in BRIRAFEN.clientiinterno.Include("anagrafica").Include("clifor").OrderBy(o => o.anagrafica.RagionprineVane).Where(x => x.swAssistenzaEstesa == true))
                {
                    bool scarta = true;
                    if (VVM.SottoContrattoFiltro == true)
                    {
                        //tutti i sottocontratto
                        if (cliente.DataScadenzaContratto != null && cliente.DataScadenzaContratto < VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.SottoContrattoFiltro == false)
                    {
                        //solo warning contratto
                        if (cliente.DataScadenzaContratto == null || cliente.DataScadenzaContratto > VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.ContrattoBloccatoFiltro && cliente.ContrattoBloccato != true) scarta = false;

                    if (scarta == true)
                    {
                        Stampa itemesue = new Stampa();
                        itemesue.LicenzaUso = 0;
                        // LicenzaUso stays 0 when the customer's licence is null or zero.
                        if (!FunzioniNumeriche.IsNullOrZero(cliente.LicenzaUso))
                            itemesue.LicenzaUso = cliente.LicenzaUso.Value;
                        itemesue.Cliente = cliente.anagrafica.RagionprineVane;
                        if (InfoGlobali.TipoRicercaAnagrafica == "I")
                        {
                            if (!string.IsNullOrEmpty(cliente.anagrafica.DescrizioneInterna))
                                itemesue.Cliente = cliente.anagrafica.DescrizioneInterna;
                        }
                        ciscansionati.Add(itemesue);
                    }
                }
            }

            return ciscansionati;
        }

        /// <summary>
        /// Links a payroll contract id to a customer and saves it. First throws when the customer
        /// id is unknown.
        /// </summary>
        internal bool AggiungiContratto(int idcliente, int contratto)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.clientictrpaghe ocnc = new Libreria.Model.clientictrpaghe();
                ocnc.clientiinterno = BRIRAFEN.clientiinterno.First(k => k.Id == idcliente);
                ocnc.IdContratto = contratto;
                BRIRAFEN.clientictrpaghe.Add(ocnc);

                bool esito = GestioneDB.Salvadati(BRIRAFEN);
                return esito;

            }
        }

        /// <summary>
        /// Removes the link between a customer and a contract id. Returns false without saving when
        /// no such link exists; otherwise returns Salvadati's result.
        /// </summary>
        internal bool EliminaContratto(int idcliente, int contratto)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.clientictrpaghe ocnc = BRIRAFEN.clientictrpaghe.Include("clientiinterno").Where(x => x.clientiinterno.Id == idcliente && x.IdContratto == contratto).FirstOrDefault();
                if (ocnc == null)
                    return false;
                BRIRAFEN.Remove(ocnc);
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Builds the module-expiry report. Module names come from the system context and are
        /// limited to ids 2 to 99. Each kept customer gives one row per module that has a
        /// DataScadenza, and ClientiStampa counts the customers with at least one such row.
        /// </summary>
        internal ObservableCollection<StampaModuli> GetClientiModuli(ClientiInternoVVM VVM)
        {
            ObservableCollection<Moduli> listaModuli = new ObservableCollection<Moduli>();

            using (LibreriaSystemContext BRIRAFEN = new LibreriaSystemContext())
            {
                foreach (moduli item in BRIRAFEN.moduli.Where(x => x.Id > 1 && x.Id < 100))
                {
                    Moduli itemdarivare = new Moduli();
                    itemdarivare.Id = item.Id;
                    itemdarivare.Descrizione = item.Descrizione;
                    listaModuli.Add(itemdarivare);
                }
            }
            VVM.ClientiStampa = 0;
            bool scansiona;

            ObservableCollection<StampaModuli> ciscansionati = new ObservableCollection<StampaModuli>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var cliente in BRIRAFEN.clientiinterno.Include("clientimoduli").Include("anagrafica").Include("clifor").OrderBy(o => o.anagrafica.RagionprineVane))
                {
                    scansiona = true;
                    // Unlike GetClientiStampa, SottoContrattoFiltro true also drops blocked
                    // contracts. With it false, only blocked contracts with an expiry on or before
                    // DataFiltro remain.
                    if (VVM.SottoContrattoFiltro == true)
                    {
                        //tutti i sottocontratto
                        if (cliente.ContrattoBloccato == true) scansiona = false;
                        if (cliente.DataScadenzaContratto != null && cliente.DataScadenzaContratto < VVM.DataFiltro) scansiona = false;
                    }

                    if (VVM.SottoContrattoFiltro == false)
                    {
                        //solo warning contratto
                        if (cliente.ContrattoBloccato != true) scansiona = false;
                        if (cliente.DataScadenzaContratto == null || cliente.DataScadenzaContratto > VVM.DataFiltro) scansiona = false;
                    }

                    if (VVM.ContrattoBloccatoFiltro && cliente.ContrattoBloccato != true) scansiona = false;

                    if (VVM.AgenteFiltro != null)
                    {
                        if (VVM.AgenteFiltro.Id != 0)
                        {
                            if (cliente.clifor == null)
                                scansiona = false;
                            else
                            {
                                var agenticliforesistente = VVM.AgenteFiltro.ListaClienti.FirstOrDefault(x => x.IdClifor == cliente.clifor.Id);
                                if (agenticliforesistente == null)
                                    scansiona = false;
                            }
                        }
                    }

                    // uno records whether this customer's header fields have been written yet. It
                    // also decides whether the customer is counted.
                    bool uno = false;

                    if (scansiona == true)
                    {
                        foreach (Libreria.Model.clientimoduli modulo in cliente.clientimoduli)
                        {
                            // Modules without an expiry date are skipped and do not count toward
                            // ClientiStampa.
                            if (modulo.DataScadenza != null)
                            {
                                StampaModuli fe = new StampaModuli();
                                if (!uno) //per avvalorare i dati di testata una volta sola
                                {
                                    uno = true;
                                    fe.LicenzaUso = 0;
                                    if (cliente.LicenzaUso != null)
                                        fe.LicenzaUso = cliente.LicenzaUso.Value;
                                    fe.Cliente = cliente.anagrafica.RagionprineVane;
                                    fe.NumeroCedolini = cliente.NumeroCedoliniAnno;
                                }
                                // First throws when a module id lies outside the 2 to 99 range
                                // loaded above, or is absent from the moduli table.
                                fe.Modulo = listaModuli.First(x => x.Id == modulo.IdModulo).Descrizione;
                                fe.DataScadenzaModulo = modulo.DataScadenza;
                                ciscansionati.Add(fe);
                            }
                        }
                    }
                    if (uno)
                        VVM.ClientiStampa++;
                }
            }

            return ciscansionati;
        }

        /// <summary>
        /// Builds the electronic-invoice list. Customers without a licence are dropped first, then
        /// the same contract, blocked-contract and agent filters as GetClientiModuli apply.
        /// </summary>
        internal ObservableCollection<StampaFE> GetClientiFE(ClientiInternoVVM VVM)
        {
            ObservableCollection<StampaFE> cis = new ObservableCollection<StampaFE>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var cliente in BRIRAFEN.clientiinterno.Include("anagrafica").Include("clifor").Include("clifor.anagrafica").OrderBy(o => o.anagrafica.RagionprineVane))
                {
                    bool scarta = true;
                    if (cliente.LicenzaUso == null) scarta = false;
                    if (VVM.SottoContrattoFiltro == true)
                    {
                        //tutti i sottocontratto
                        if (cliente.ContrattoBloccato == true) scarta = false;
                        if (cliente.DataScadenzaContratto != null && cliente.DataScadenzaContratto < VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.SottoContrattoFiltro == false)
                    {
                        //solo warning contratto
                        if (cliente.ContrattoBloccato != true) scarta = false;
                        if (cliente.DataScadenzaContratto == null || cliente.DataScadenzaContratto > VVM.DataFiltro) scarta = false;
                    }

                    if (VVM.ContrattoBloccatoFiltro && cliente.ContrattoBloccato != true) scarta = false;

                    if (VVM.AgenteFiltro != null)
                    {
                        if (VVM.AgenteFiltro.Id != 0)
                        {
                            if (cliente.clifor == null)
                                scarta = false;
                            else
                            {
                                var agenticliforesistente = VVM.AgenteFiltro.ListaClienti.FirstOrDefault(x => x.IdClifor == cliente.clifor.Id);
                                if (agenticliforesistente == null)
                                    scarta = false;
                            }
                        }
                    }

                    if (scarta == true)
                    {
                        StampaFE itemesue = new StampaFE();
                        itemesue.IdAnagrafica = cliente.anagrafica.Id;
                        // Value always has a value here, because a null licence has already set
                        // scarta to false.
                        itemesue.LicenzaUso = cliente.LicenzaUso.Value;
                        itemesue.Cliente = cliente.anagrafica.RagionprineVane;
                        itemesue.PartitaIva = cliente.anagrafica.PartitaIva;
                        if (InfoGlobali.TipoRicercaAnagrafica == "I")
                        {
                            if (!string.IsNullOrEmpty(cliente.anagrafica.DescrizioneInterna))
                                itemesue.Cliente = cliente.anagrafica.DescrizioneInterna;
                        }
                        itemesue.swSoloXml = "N"; // SEMPRE DEFAULT A GENERA INVIA
                        itemesue.swSoloInvio = "N";
                        // CodiceSDI takes FECodiceUfficioPA from the clifor's anagrafica, or the
                        // PEC address when that code is empty. Customers without a clifor leave it
                        // unset, and the clifor's anagrafica is read without a null check.
                        if (cliente.clifor != null)
                        {
                            if (!string.IsNullOrEmpty(cliente.clifor.anagrafica.FECodiceUfficioPA))
                                itemesue.CodiceSDI = cliente.clifor.anagrafica.FECodiceUfficioPA;
                            else
                                itemesue.CodiceSDI = cliente.clifor.anagrafica.IndirizzoEmailPEC;
                        }
                        cis.Add(itemesue);
                    }
                }
            }

            return cis;
        }

        /// <summary>
        /// Builds the account list for a combo: an empty Account first, then every account copied
        /// through GestioneDB.CopiaProprieta. Each technician is then matched by email address
        /// against these accounts.
        /// </summary>
        internal ObservableCollection<ClientiInterno.Model.Account> GetaAccount()
        {
            ObservableCollection<ClientiInterno.Model.Account> accounts = new ObservableCollection<Model.Account>();
            ClientiInterno.Model.Account importante = new ClientiInterno.Model.Account();
            accounts.Add(importante);
            ClientiInterno.Model.Account tecnico;
            using (LibreriaDBContext Odc = new LibreriaDBContext())
            {
                foreach (account item in Odc.account)
                {
                    importante = new ClientiInterno.Model.Account();
                    GestioneDB.CopiaProprieta(item, importante);
                    accounts.Add(importante);
                }
                // Each technician's anagrafica is fetched separately through
                // GestioneAnagraficaProvider, so there is one lookup per technician.
                foreach (tecnici itemtecnico in Odc.tecnici)
                {
                    GestioneAnagrafica.Model.Anagrafica anatmp = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(itemtecnico.IdAnagrafica);
                    // Only the first account with an equal address receives the technician's id.
                    // Accounts with no match keep IdTecnico at its default.
                    tecnico = accounts.FirstOrDefault(x => x.IndirizzoEmail == anatmp.IndirizzoEmail);
                    if (tecnico != null)
                        tecnico.IdTecnico = itemtecnico.Id;
                }
            }
            return accounts;
        }

        /// <summary>
        /// Chooses the account to open first. The first account flagged Predefinito is the starting
        /// choice; it is replaced by the account whose email equals that of the current user's
        /// technician (InfoGlobali.TecnicoUtente) when such a match exists. Returns null when
        /// neither applies.
        /// </summary>
        internal int? AccountIniziale(ObservableCollection<ClientiInterno.Model.Account> listaaccount)
        {

            int? idriferimento = null;
            var predefinito = listaaccount.FirstOrDefault(x => x.Predefinito == true);
            if (predefinito != null) idriferimento = listaaccount.FirstOrDefault(x => x.Predefinito == true).Id;

            //se tecnico collegato e legato ad account lo apre
            if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.TecnicoUtente))
            {
                using (LibreriaDBContext Odc = new LibreriaDBContext())
                {
                    Libreria.Model.tecnici tecnico = Odc.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tecnico != null)
                    {
                        // First throws when the technician's IdAnagrafica has no row.
                        Libreria.Model.anagrafica ana = Odc.anagrafica.First(x => x.Id == tecnico.IdAnagrafica);
                        // An empty technician address is skipped, so it never matches an account
                        // that has no address.
                        if (!string.IsNullOrEmpty(ana.IndirizzoEmail))
                        {
                            ClientiInterno.Model.Account accounttrovato = listaaccount.FirstOrDefault(x => x.IndirizzoEmail == ana.IndirizzoEmail);
                            if (accounttrovato != null)
                                idriferimento = accounttrovato.Id;
                        }
                    }
                }
            }
            return idriferimento;

        }

        /// <summary>
        /// Loads the email template stored in the formule table under Tipo "TCP" and Nome tipotcp;
        /// First throws when none exists. FileAllegato holds base64 text that is decoded and parsed
        /// into the returned XML document.
        /// </summary>
        internal System.Xml.Linq.XDocument CaricaEmail(out string corpohtml, string tipotcp)
        {
            corpohtml = null;
            System.Xml.Linq.XDocument messageansi = null;
            using (LibreriaSystemContext contes = new LibreriaSystemContext())
            {
                var item = contes.formule.First(x => x.Tipo == "TCP" && x.Nome == tipotcp);
                byte[] allegato1haspwd = Convert.FromBase64String(item.FileAllegato);
                MemoryStream ms = new MemoryStream(allegato1haspwd);
                messageansi = System.Xml.Linq.XDocument.Load(ms);
                // FileSecondario, when present, is decoded and read as text into corpohtml, which
                // otherwise stays null.
                if (!string.IsNullOrEmpty(item.FileSecondario))
                {
                    allegato1haspwd = Convert.FromBase64String(item.FileSecondario);
                    ms = new MemoryStream(allegato1haspwd);
                    ms.Position = 0;
                    // StreamReader decodes the bytes as UTF-8 unless a byte order mark indicates
                    // another encoding.
                    StreamReader sr = new StreamReader(ms);
                    corpohtml = sr.ReadToEnd();
                    sr.Close();
                }
            }
            return messageansi;
        }

        /// <summary>
        /// Returns the LogoVendite value of the company with the given id. First throws when the id
        /// is unknown.
        /// </summary>
        public string GetLogoAzienda(int id)
        {
            string logo = string.Empty;
            //recupera il path assoluto del logo dell'azienda
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.aziende azienda = BRIRAFEN.aziende.First(x => x.Id == id);
                logo = azienda.LogoVendite;
            }
            return logo;
        }

        /// <summary>
        /// Sends every customer's contract expiry to the interventions web service, keyed by
        /// LicenzaUso, with one call per customer whose expiry is not null. The calls run while the
        /// query is still being read, so any exception from a call ends the loop, and earlier calls
        /// stay applied.
        /// </summary>
        public void AggiornaDataScadenza()
        {
            using (LibreriaDBContext brirafen = new LibreriaDBContext())
            {
                foreach (clientiinterno cli in brirafen.clientiinterno.Where(x=>x.DataScadenzaContratto!=null))
                {
                    LibreriaWS.WSInterventi.WSInterventiSoapClient frameworkclientesocket = LibreriaWS.EndPoints.CreaIstanzaWSInterventi();
                    frameworkclientesocket.AggiornaDataScadenza(cli.LicenzaUso, cli.DataScadenzaContratto);
                }
            }
        }

        public ObservableCollection<Stampa> FatturatoClienti(int anno)
        {
            ObservableCollection<Stampa> ciscansionati = new ObservableCollection<Stampa>();

            string query = string.Empty;
            query = "select clientiinterno.LicenzaUso, articoli.Id as idarticolo, articoli.Codice, prodottiinterno.DataScadenza,prodottiinterno.ImportoLicenza, DataFatturazioneLicenza, ";
            // Each of the three subqueries takes the newest fee whose Decorrenza year is at most
            // anno, using the same ordering.
            query += "(select top 1 Decorrenza from prodotticanoni where prodotticanoni.IdProdottiInterno = prodottiinterno.Id and YEAR(decorrenza) <= @anno order by Decorrenza desc) as Decorrenza, ";
            query += "(select top 1 Importo from prodotticanoni where prodotticanoni.IdProdottiInterno = prodottiinterno.Id and YEAR(decorrenza) <= @anno order by Decorrenza desc) as ImportoCanone, ";
            query += "(select top 1 Sconto from prodotticanoni where prodotticanoni.IdProdottiInterno = prodottiinterno.Id and YEAR(decorrenza) <= @anno order by Decorrenza desc) as ImportoCanoneSconto ";
            query += "from prodottiinterno ";
            query += "inner join articoli on articoli.Id = prodottiinterno.IdArticoli ";
            query += "inner join clientiinterno on clientiinterno.Id = prodottiinterno.IdClientiInterno ";
            query += "where clientiinterno.LicenzaUso is not null and clientiinterno.LicenzaUso != 0 ";
            // Taken together, these two conditions keep products with no expiry or with an expiry
            // inside anno itself. The contract must not have expired in an earlier year.
            query += "      and (DataScadenza is null or Year(prodottiinterno.DataScadenza) <= @anno) ";
            query += "      and (prodottiinterno.DataScadenza is null or year(prodottiinterno.DataScadenza) >= @anno) and (DataScadenzaContratto is null or year(DataScadenzaContratto) >= @anno) ";
            query += "order by clientiinterno.LicenzaUso,articoli.Codice ";
            using (var connection = new LibreriaDBContext())
            {
                using (var command = connection.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = query;
                    command.Parameters.Add(Varie.ImpostaParametro("@anno", anno, DbType.Int32));
                    connection.Database.OpenConnection();
                    // The command timeout is 600 seconds for this query.
                    command.CommandTimeout = 600;
                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            Stampa itemesue = new Stampa();
                            // The unboxing casts need the column types to match exactly:
                            // LicenzaUso is read as short and idarticolo as int, so a change of
                            // column type makes them throw.
                            itemesue.LicenzaUso = (short)result["LicenzaUso"];
                            itemesue.IdArticolo = (int)result["idarticolo"];
                            itemesue.CodiceArticolo = (string)result["Codice"];
                            if (result["DataScadenza"] != DBNull.Value) itemesue.DataScadenza = (DateTime?)result["DataScadenza"];
                            if (result["ImportoLicenza"] != DBNull.Value) itemesue.ImportoLicenza = (decimal?)result["ImportoLicenza"];
                            if (result["Decorrenza"] != DBNull.Value) itemesue.Decorrenza = (DateTime?)result["Decorrenza"];
                            if (result["ImportoCanone"] != DBNull.Value) itemesue.ImportoCanone = (decimal?)result["ImportoCanone"];
                            if (result["ImportoCanoneSconto"] != DBNull.Value) itemesue.ImportoCanoneSconto = (decimal?)result["ImportoCanoneSconto"];
                            // DataFatturazioneLicenza is stored in the row's DataScadenzaContratto
                            // field, and the checks below read it from there.
                            if (result["DataFatturazioneLicenza"] != DBNull.Value) itemesue.DataScadenzaContratto = (DateTime?)result["DataFatturazioneLicenza"];
                            //azzera numbero licenze su anni precedenti
                            if (!FunzioniNumeriche.IsNullOrZero(itemesue.DataScadenzaContratto) && itemesue.DataScadenzaContratto.Value.Year < anno)
                                itemesue.ImportoLicenza = null;
                            // The licence amount counts only in the year it was billed. A billing
                            // date before anno clears it; with no billing date, a fee Decorrenza
                            // before anno clears it. For example, with anno Y, a licence billed in
                            // Y-1 is cleared, and the row can still stay through a non-zero
                            // ImportoCanone.
                            if (FunzioniNumeriche.IsNullOrZero(itemesue.DataScadenzaContratto) && !FunzioniNumeriche.IsNullOrZero(itemesue.Decorrenza) && itemesue.Decorrenza.Value.Year < anno)
                                itemesue.ImportoLicenza = null;
                            // A row is kept when it has a non-zero fee or licence amount, a fee
                            // Decorrenza no later than anno, and a licence other than 9999. A
                            // product with no fee row never appears.
                            if ((!FunzioniNumeriche.IsNullOrZero(itemesue.ImportoCanone) || !FunzioniNumeriche.IsNullOrZero(itemesue.ImportoLicenza)) && !FunzioniNumeriche.IsNullOrZero(itemesue.Decorrenza) && itemesue.Decorrenza.Value.Year <= anno && itemesue.LicenzaUso != 9999)
                                ciscansionati.Add(itemesue);
                        }
                        result.Close();
                    }
                }
            }

            return ciscansionati;
        }

        /// <summary>
        /// Returns the next CodiceCP after the highest stored one, or "AA1" when no customer has a
        /// code. Codes are two letters and a digit: the digit runs from 1 to 9, then the second
        /// letter advances, then the first. For example, "AB3" gives "AB4", "AB9" gives "AC1" and
        /// "AZ9" gives "BA1".
        /// </summary>
        internal string CreaCodiceCP()
        {
            string codicecp = "AA1";
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Null or empty codes are ignored. The highest code is picked by the database's
                // ordering of the strings.
                Libreria.Model.clientiinterno cliente = BRIRAFEN.clientiinterno.Where(x=>!string.IsNullOrEmpty(x.CodiceCP)).OrderByDescending(x=>x.CodiceCP).FirstOrDefault();
                if (cliente != null)
                {
                    codicecp = cliente.CodiceCP;
                    // A code shorter than three characters makes Substring throw here.
                    if (codicecp.Substring(2, 1) == "9")
                    {
                        string gg = codicecp.Substring(1, 1);
                        if (gg == "Z")
                        {
                            // After "Z" in the second position, the first letter advances and the
                            // second restarts at "A".
                            char chiavecc = codicecp[0];
                            int chei = chiavecc;
                            chei++;
                            codicecp = ((Char)chei).ToString() + "A1";
                        }
                        else
                        {
                            char chiavecc = codicecp[1];
                            int chei = chiavecc;
                            chei++;
                            codicecp = codicecp[0].ToString() + ((Char)chei).ToString() + "1";
                        }
                    }
                    else
                    {
                        int intcp;
                        // Only the third character is used and anything after it is dropped, so
                        // "AB34" gives "AB4". A non-digit third character makes Convert.ToInt16
                        // throw.
                        intcp = Convert.ToInt16(codicecp.Substring(2, 1)) + 1;
                        codicecp = codicecp.Substring(0, 2) + intcp.ToString();
                    }
                }
            }
            return codicecp;
        }
        /// <summary>
        /// Applies the same one-step advance as CreaCodiceCP to the given code, without reading the
        /// database. For example, "AA9" gives "AB1". vecchio must have at least three characters.
        /// </summary>
        internal string AggiornaCodiceCP(string vecchio)
        {
            //trova il successivo del codice cp
            string codicecp = "AA1";
            codicecp = vecchio;
            if (codicecp.Substring(2, 1) == "9")
            {
                string gg = codicecp.Substring(1, 1);
                if (gg == "Z")
                {
                    char chiavecc = codicecp[0];
                    int chei = chiavecc;
                    chei++;
                    codicecp = ((Char)chei).ToString() + "A1";
                }
                else
                {
                    char chiavecc = codicecp[1];
                    int chei = chiavecc;
                    chei++;
                    // The second letter is advanced by its character code, so "AB9" becomes "AC1".
                    codicecp = codicecp[0].ToString() + ((Char)chei).ToString() + "1";
                }
            }
            else
            {
                int intcp;
                // Digits 1 to 8 are raised by one in place; for example, "CD7" gives "CD8".
                intcp = Convert.ToInt16(codicecp.Substring(2, 1)) + 1;
                codicecp = codicecp.Substring(0, 2) + intcp.ToString();
            }
            return codicecp;
        }
    }
}

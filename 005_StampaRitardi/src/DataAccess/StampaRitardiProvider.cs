/*
 * Loads the lookup lists and records that the late-payments printout needs, mapping database rows
 * into the application's model objects. Payment types, activities, bank accounts, customers and
 * suppliers, warehouse movements and journal protocols are read from LibreriaDBContext. Mail
 * accounts are also read there, and a starting account is picked for the current user. Email
 * templates come from LibreriaSystemContext, and company logos are read separately. Every list is
 * returned as an ObservableCollection, and no method depends on another having been called first.
 */
using System;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.Model;
using Libreria;
using StampaRitardi.Model;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Xml.Linq;
using System.IO;
using GestioneAnagrafica.DataAccess;
using Libreria.DataContext;
using Libreria.Model;

namespace StampaRitardi.DataAccess
{
    /// <summary>
    /// Holds no fields, so every method opens its own context inside a using block and releases it
    /// before returning; callers can call methods in any order and receive freshly loaded data each
    /// time.
    /// </summary>
    public class StampaRitardiProvider
    {
       
        public StampaRitardiProvider()
        {
             
        }

        
        /// <summary>
        /// Returns one Tipipagamenti per row of tipipagamenti, filled by GestioneDB.CopiaProprieta;
        /// a new object is created for each row so the list never holds the same instance twice.
        /// </summary>
        public ObservableCollection < Tipipagamenti > CaricaTipiPagamenti()
        {
            ObservableCollection < Tipipagamenti > taLista = new ObservableCollection<Tipipagamenti>();
            Tipipagamenti taTemp = new Tipipagamenti();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (tipipagamenti item in context.tipipagamenti)
                {
                    taTemp = new Tipipagamenti();
                    GestioneDB.CopiaProprieta(item, taTemp); 
                    taLista.Add(taTemp);
                }
            }

            return taLista;
        }

        /// <summary>
        /// The current company's activities.
        /// </summary>
        internal ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> lista = new ObservableCollection<Aziendeattivita>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The activity's registry entry is its seat's.
                foreach (aziendeattivita item in context.aziendeattivita.Include(x => x.aziendesedi).Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente))
                    lista.Add(new Aziendeattivita { Id = item.Id, IdAnagrafica = item.aziendesedi.IdAnagrafica, Codice = item.Codice, Descrizione = item.Descrizione });
            }
            return lista;
        }

        /// <summary>
        /// Returns the bank accounts recorded for the given registry id, each with its bank name
        /// looked up from its IBAN.
        /// </summary>
        internal ObservableCollection<Conticorrenti> GetContiCorrente(int idanagrafica)
        {
            ObservableCollection<Conticorrenti> clisfors = new ObservableCollection<Conticorrenti>();
            Conticorrenti cli = new Conticorrenti();
 
            using (LibreriaDBContext context = new LibreriaDBContext())
            {

                foreach (conticorrenti item in context.conticorrenti.Where(x => x.IdAnagrafica == idanagrafica))
                {
                    cli = new Conticorrenti();
                    GestioneDB.CopiaProprieta<conticorrenti, Conticorrenti>(item, cli);
                   // The lookup uses cli.Iban, so it must run after CopiaProprieta has filled the
                   // copy from the row.
                   Filiali fil = RicercaBancheProvider.GetFiliale(cli.Iban);
                    // Banca is overwritten only when both the branch and its bank are found;
                    // otherwise it keeps whatever CopiaProprieta copied.
                    if (fil != null  )
                    {
                        if (fil.Banca != null)
                            cli.Banca = fil.Banca.Descrizione;
                    }
                    clisfors.Add(cli);

               }
            }
 
            return clisfors;
 
        }


        /// <summary>
        /// Builds the mail account list and links each account to a technician whose registry email
        /// matches it exactly.
        /// </summary>
        internal ObservableCollection<Account> GetaAccount()
        {
            ObservableCollection< Account > listaAccount = new ObservableCollection<Account>();
            Account accountstampante =new  Account();
            Account account;
            // A blank Account goes first, so the list always has one more entry than the account
            // table has rows, and is never empty.
            listaAccount.Add(accountstampante);
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (account item in context.account)
                {
                    accountstampante = new Account();
                    GestioneDB.CopiaProprieta<account, Account>(item, accountstampante);
                   
                    listaAccount.Add(accountstampante);
                }
 
                // Each technician's email is matched against the first account with an identical
                // IndirizzoEmail; if two technicians share an address, the one read later
                // overwrites IdTecnico.
                foreach (tecnici tecnico in context.tecnici)
                {
                    Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(tecnico.IdAnagrafica);
                    account = listaAccount.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                    if (account != null)
                        account.IdTecnico = tecnico.Id;
                }

               

            }


            return listaAccount;

        }

        /// <summary>
        /// Picks the account to preselect, or returns null when neither rule finds one.
        /// </summary>
        internal int? AccountIniziale(ObservableCollection<Account> listaaccount)
        {
            int? idaccount = null;

          // The first account with Predefinito set to true is the fallback; a null Predefinito
          // counts as false through GetValueOrDefault.
          if (listaaccount.FirstOrDefault(x=>x.Predefinito.GetValueOrDefault())!=null)
                idaccount = listaaccount.FirstOrDefault(x => x.Predefinito.GetValueOrDefault()).Id;

            // When the logged-in user is a technician, that technician's email takes precedence
            // over the default flag.
            if (!InfoGlobali.TecnicoUtente.IsNullOrZero())
            {

                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    tecnici? tecnico = context.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tecnico != null)
                    {
                        // First throws if the technician's IdAnagrafica has no registry row,
                        // unlike the FirstOrDefault used for the technician.
                        anagrafica anagrafica = context.anagrafica.First(x => x.Id == tecnico.IdAnagrafica);
                        if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
                        {

                            // If no account has this email, idaccount keeps the value chosen from
                            // the default flag above.
                            Account account = listaaccount.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                            if(account!=null)
                            idaccount = account.Id;
 

                        }
                    }
                }
            }


            return idaccount;
        }

        /// <summary>
        /// Returns every customer or supplier joined to its registry entry, with a formatted
        /// locality and, depending on the town code, a country or a region and province.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection < ClientiFornitori > clisfors = new ObservableCollection<ClientiFornitori>();
            ClientiFornitori cli;
            Comuni comune;
            clisfors.Clear();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {

                
                // An inner join on IdAnagrafica, so clifor rows with no matching anagrafica row
                // are left out of the result.
                var h = context.clifor.Join(context.anagrafica, 
                    Tclifor => Tclifor.IdAnagrafica, 
                    anagrafica => anagrafica.Id,
                    (Tclifor, anagrafica) => new { Tclifor.Id,
                                                       Tclifor.IdAnagrafica,
                                                       anagrafica.RagionprineVane,  
                                                       Indirizzo = anagrafica.IndirizzoLegale,
                                                       Tclifor.Codice,
                                                       anagrafica.CodiceFiscale,
                                                       anagrafica.PartitaIva,
                                                       anagrafica.DescrizioneInterna,
                                                       anagrafica.RicercaBreve,
                                                       anagrafica.ComuneLegale,
                                                       anagrafica.LocalitaLegale,
                                                       CondizionePagamento = Tclifor.tipipagamenti.Codice,
                                                       Telefono = anagrafica.NumeroTelefono1,
                                                       Tclifor.Iban,
                                                       Tclifor.swRaggruppamentoEffetti,
                                                       Tclifor.Zona,
                                                       Tclifor.IdSettoreAttivita,
                                                       anagrafica.IndirizzoEmail});
                foreach (var item in h)
                {
                    cli = new ClientiFornitori();
                        cli.Id = item.Id;
                        cli.IdAnagrafica=item.IdAnagrafica;
                         cli.Codice=item.Codice;
                        cli.RagionprineVane= item.RagionprineVane;
                        cli.Indirizzo = item.Indirizzo;
                        cli.CodiceFiscale = item.CodiceFiscale;
                        cli.PartitaIva = item.PartitaIva;
                        // An empty internal description falls back to the company name, so
                        // DescrizioneInterna is never blank when RagionprineVane isn't.
                        if (string.IsNullOrEmpty(item.DescrizioneInterna))
                            cli.DescrizioneInterna = item.RagionprineVane;
                        else
                            cli.DescrizioneInterna = item.DescrizioneInterna;
                        cli.RicercaBreve = item.RicercaBreve;
                        cli.CondizionePagamento = item.CondizionePagamento;
                        cli.Telefono = item.Telefono;
                        cli.Iban = item.Iban;
                        cli.swRaggruppamentoEffetti=item.swRaggruppamentoEffetti;
                        cli.Zona=item.Zona;
                        cli.IdSettoreAttivita=item.IdSettoreAttivita;
                        cli.Email = item.IndirizzoEmail;
                        comune = new Comuni();

                        // Without a town code, Localita is not filled here.
                        if (item.ComuneLegale == null)
                        {
                            comune.Descrizione = item.LocalitaLegale;
                        }
                        else
                        {
                          // Town codes are resolved against the in-memory
                          // RicercaComuneProvider.ListaComuni, not the database; an unknown code
                          // leaves comune null and Localita empty.
                          comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x=>x.CodiceCatastale== item.ComuneLegale);
 
                            cli.Localita = string.Empty;


                            if (comune!=null)
                            {
                                // Example: Cap 123, a town named Roma and CodiceAuto RM give
                                // "00123 " followed by Roma passed through PadRight with 40, then
                                // " (RM)"; a zero Cap or an empty CodiceAuto leaves that part out.
                                if (comune.Cap != 0)
                                    cli.Localita = comune.Cap.ToString("00000") + " ";

                                cli.Localita += FunzioniStringhe.PadRight(comune.Descrizione, 40) ;
                                if (!string.IsNullOrEmpty(comune.CodiceAuto))
                                    cli.Localita +=" (" + FunzioniStringhe.PadRight(comune.CodiceAuto, 2) + ")";
                         

                            }
 
                        }

                        // A code beginning with "Z" is stored as the country and region and
                        // province are not set; any other code copies them from the resolved town.
                        if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
                      
                            cli.Nazione = item.ComuneLegale; 
                        else
                        {
                            // In the no-town-code case comune is the blank object, so region and
                            // province get bridator default values.
                            if (comune != null)
                            {

                                cli.IdRegione = comune.IdRegione;
                                cli.IdProvincia = comune.IdProvincia;

                            }

                        }

                        clisfors.Add(cli);

                }
                   
               
                   

            }
            return clisfors  ;
        }

        /// <summary>
        /// Returns one MovimentiMagazzino per row of movimentimagazzino.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino> GetMovimentiMagazzino()
        {
           ObservableCollection < MovimentiMagazzino >  MovimentiMMagazzino = new  ObservableCollection<MovimentiMagazzino>();
            MovimentiMMagazzino.Clear();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {

                // Only Id and IdAgente are read; every other property of the returned movements
                // keeps bridator default.
                var h = context.movimentimagazzino.Select(Tmov => new { Tmov.Id,Tmov.IdAgente });
 

                    // The query runs as the loop enumerates it, while the context is still open.
                    foreach (var item in h)

               
                {
                    MovimentiMagazzino temp = new MovimentiMagazzino();
                        temp.Id =item.Id;
                        temp.IdAgente =item.IdAgente;                         
                    MovimentiMMagazzino.Add(temp);

                }
            }
            return MovimentiMMagazzino;
        }
        /// <summary>
        /// Returns the journal entries that have a VAT protocol, each with that protocol as display
        /// text.
        /// </summary>
        public ObservableCollection<PrimaNota> GePrimaNota()
        {
            ObservableCollection<PrimaNota> PrimaNota = new ObservableCollection<PrimaNota>();
    
            using (LibreriaDBContext context = new LibreriaDBContext())
            {

                // Rows with a null ProtocolloIva are filtered out in the query, so the check
                // inside the loop always passes.
                var h = context.primanota.Where(Tpn=>Tpn.ProtocolloIva!=null).Select(Tpn => new { Tpn.Id, Tpn.ProtocolloIva, Tpn.ProtocolloIvaBis });
 

                foreach (var item in h)


                {
                    PrimaNota temp = new PrimaNota();
                    temp.Id = item.Id;
                    if (item.ProtocolloIva != null)
                    {
                        // Example: ProtocolloIva 42 formats as "42"; with ProtocolloIvaBis 3 the
                        // text becomes "42/3", and with a null ProtocolloIvaBis it stays "42".
                        temp.Protocollo = item.ProtocolloIva.Value.ToString("#####0");

                        if (item.ProtocolloIvaBis != null)
                            temp.Protocollo = temp.Protocollo + "/" + item.ProtocolloIvaBis.Value.ToString("#0");
                    }
                    PrimaNota.Add(temp);

                }
            }
            return PrimaNota;
        }

        /// <summary>
        /// Loads the named template from the formule table and returns it as XML, with any HTML
        /// body in corpohtml.
        /// </summary>
        public XDocument CaricaEmail(out string corpohtml, string nome)
        {
            corpohtml = null ;
            XDocument xfile = null ;
            formule fo;
            byte[] BufferByte;
            MemoryStream ms;


            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                // First throws when no row has Tipo "TCP" and the given name.
                fo = context.formule.First(x => x.Tipo == "TCP" && x.Nome == nome);
                // FileAllegato holds the template as Base64 text; a value that is not valid Base64
                // makes FromBase64String throw, and content that is not valid XML makes
                // XDocument.Load throw.
                BufferByte = Convert.FromBase64String(fo.FileAllegato);
                ms = new MemoryStream(BufferByte);
                xfile = XDocument.Load(ms);

                // The HTML body is optional: when FileSecondario is null or empty, corpohtml stays
                // null.
                if (!string.IsNullOrEmpty(fo.FileSecondario))
                {
                    BufferByte = Convert.FromBase64String(fo.FileSecondario);
                    ms = new MemoryStream(BufferByte);
                    ms.Position = 0;
                    // StreamReader decodes the bytes as UTF-8 unless a byte order mark indicates
                    // another encoding.
                    StreamReader sr = new StreamReader(ms);
                    corpohtml = sr.ReadToEnd();
                    sr.Close();
                }

            }

            return xfile;
        }

        /// <summary>
        /// Returns the LogoVendite text of the company with this id exactly as stored; First throws
        /// if no company has that id.
        /// </summary>
        public string GetLogoAzienda(int id)
        {
            string s = string.Empty;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                 
                s= context.aziende.First(x=>x.Id==id).LogoVendite;
            }
            return s;
        }
    }
}

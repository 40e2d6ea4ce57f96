/*
 * Reads electronic-invoicing reference data and warehouse movements from the database and copies
 * each entity row into a model object with GestioneDB.CopiaProprieta. Every method opens and
 * disposes its own LibreriaDBContext, so calls share no state and can run in any order.
 * GetaAccount and AccountIniziale work as a pair: the first builds the account list, and the
 * second picks the entry to select first by matching email addresses. GetDocumenti finds the ids
 * of qualifying movements and then loads each one through GetMovimentoMagazzino, which returns the
 * header with its account lines and VAT lines.
 */
using Libreria;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using Libreria.DataContext;
using FatturazioneElettronica.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using Controlli;
using Settoriattivita = FatturazioneElettronica.Model.Settoriattivita;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;

namespace FatturazioneElettronica.DataAccess
{
    public partial class FatturazioneElettronicaProvider
    {
        internal ObservableCollection<Account> GetaAccount()
        {
            // The list always starts with a blank Account, so the database accounts begin at index
            // 1 behind an empty choice.
            ObservableCollection<Account> LstAccount = new ObservableCollection<Account>();
            Account Acc = new Account();
            LstAccount.Add(Acc);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (account item in BRIRAFEN.account)
                {
                    Acc = new Account();
                    GestioneDB.CopiaProprieta(item, Acc);
                    LstAccount.Add(Acc);
                }

                // Links technicians to accounts by email. When several accounts share a
                // technician's address, only the first one gets IdTecnico, and accounts with no
                // matching technician keep their copied value.
                foreach (tecnici item in BRIRAFEN.tecnici)
                {
                    Anagrafica a;
                    a = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    Acc = LstAccount.FirstOrDefault(x => x.IndirizzoEmail == a.IndirizzoEmail);
                    if (Acc != null) Acc.IdTecnico = item.Id;
                }
            }

            return LstAccount;
        }
        internal int? AccountIniziale(ObservableCollection<Account> listaaccount)
        {
            int? Id = null; 
            // The default is the first account flagged Predefinito, or null when none is flagged.
            if (listaaccount.FirstOrDefault(x => x.Predefinito == true) != null) Id = listaaccount.FirstOrDefault(x => x.Predefinito == true).Id;
            Account a; 

            // When the current user is a technician, an account whose email equals that
            // technician's anagrafica email overrides the Predefinito default. If nothing matches,
            // the default is kept.
            if (InfoGlobali.TecnicoUtente.IsNullOrZero() == false) 
            {
                using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
                {
                    tecnici tecnico = BRIRAFEN.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tecnico != null)
                    {
                        // First expects the technician's anagrafica row to exist and throws when
                        // it is missing.
                        anagrafica anagrafica = BRIRAFEN.anagrafica.First(x => x.Id == tecnico.IdAnagrafica);
                        // A technician with no email is skipped, so it cannot match accounts whose
                        // address is also blank.
                        if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
                        {
                            a = listaaccount.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                            if (a != null) Id = a.Id;
                        }
                    }
                }
            }

            return Id;
        }
        internal ObservableCollection<Settoriattivita> LeggiSettoriAttivita()
        {
            ObservableCollection<Settoriattivita> ListaSA = new ObservableCollection<Settoriattivita>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (settoriattivita item in BRIRAFEN.settoriattivita)
                {
                    Settoriattivita Sa = new Settoriattivita();
                    GestioneDB.CopiaProprieta(item, Sa);
                    ListaSA.Add(Sa);
                }
            }

            return ListaSA;
        }
        internal string LeggiAnnotazioni(int? idAnnotazioni)
        {
            string annotazioni = string.Empty;

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // First throws when no annotazioni row has this id. There is no fallback to the
                // empty string.
                annotazioni = BRIRAFEN.annotazioni.First(x => x.Id == idAnnotazioni).Note;
            }

            return annotazioni;
        }
        internal int ContaAllegati()
        {
            int Allegati = 0;
            // Counts every row in documentiallegati with no filter, through raw SQL instead of a
            // LINQ query.
            string strsql = "select count(*) as numero from documentiallegati ";
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                using (DbCommand cmd = BRIRAFEN.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = strsql;
                    // The command was created on the context's underlying connection, which is not
                    // open yet, so it must be opened before ExecuteReader.
                    BRIRAFEN.Database.OpenConnection();

                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        // count(*) yields a single row, so the loop reads it once and breaks.
                        // Allegati stays 0 if no row comes back.
                        while (dr.Read())
                        {
                            Allegati = (int)dr["numero"];
                            break;
                        }
                        dr.Close();
                    }
                }
            }

            return Allegati;
        }
        internal void AggiornaDatiAnnuali(DatiAnnuali datiAnnualiFE)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Copies the previous year's row for the same activity, so for Anno N it reads
                // year N-1. First throws when that earlier row does not exist.
                aziendeattivitadatiannuali DatiAnnuali = BRIRAFEN.aziendeattivitadatiannuali.First(x => x.IdAttivita == datiAnnualiFE.IdAttivita && x.Anno == datiAnnualiFE.Anno - 1);
                aziendeattivitadatiannuali DatiAnnualiCopia = new aziendeattivitadatiannuali();
                GestioneDB.CopiaProprieta(DatiAnnuali, DatiAnnualiCopia);
                DatiAnnualiCopia.Anno = datiAnnualiFE.Anno;
                // The key is reset so the insert creates a new row and does not reuse the key of
                // the row it was copied from.
                DatiAnnualiCopia.Id = 0;
                BRIRAFEN.aziendeattivitadatiannuali.Add(DatiAnnualiCopia);
                BRIRAFEN.SaveChanges();
            }
        }
        public ObservableCollection<Movimentimagazzino> GetDocumenti(int idazienda, DateTime dalladata, DateTime alladata)
        {
            ObservableCollection<Movimentimagazzino> Lst = new ObservableCollection<Movimentimagazzino>();
            List<dynamic> tmp;

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Keeps movements of the given company that are linked to a document, are in
                // sezionale 1 and are not suspended (swSospeso null or false). Their DataDocumento
                // must fall within both dates inclusive, and their document must have
                // FETipoDocumento set. Only the ids are fetched here.
                tmp = BRIRAFEN.movimentimagazzino.Join(BRIRAFEN.documentimagazzino, Tmovmag => Tmovmag.IdDocumentiMagazzino, docmag => docmag.Id, (Tmovmag, docmag) => new
                {
                    Tmovmag,
                    docmag
                }).Where(x => x.Tmovmag.IdAzienda == idazienda && x.Tmovmag.IdDocumentiMagazzino != 0 && x.Tmovmag.Sezionale == 1 && (x.Tmovmag.swSospeso == null || x.Tmovmag.swSospeso == false) && x.Tmovmag.DataDocumento >= dalladata && x.Tmovmag.DataDocumento <= alladata && x.docmag.FETipoDocumento != null).Select(x => new
                {
                    x.Tmovmag.Id
                }).ToList<dynamic>();

                Movimentimagazzino o = new Movimentimagazzino();
                // Each document is loaded in full through bridator own query and context, so a list of
                // N documents costs N additional round trips.
                foreach (dynamic item in tmp)
                {
                    o = GetMovimentoMagazzino(item.Id); 
                    Lst.Add(o);
                }
            }

            // Sorting happens in memory after all movements are loaded: by DataDocumento, then by
            // NumeroDocumento for movements on the same date.
            var xx = new ObservableCollection<Movimentimagazzino>(Lst.OrderBy(o => o.DataDocumento)
                                              .ThenBy(o => o.NumeroDocumento));

            return xx;
        }
        
        /// <summary>
        /// Loads one movement with bridator account lines and VAT lines in a single projection, then
        /// copies them into model objects. Returns null when the id does not exist.
        /// </summary>
        public Movimentimagazzino GetMovimentoMagazzino(int id)
        {
            Movimentimagazzino mag = new Movimentimagazzino();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The projection brings back the header together with all its
                // movimentimagazzinoconti and movimentimagazzinoiva rows, joined on
                // IdMovimentiMagazzino.
                List<dynamic> tmp = BRIRAFEN.movimentimagazzino.Where(Tmovmag => Tmovmag.Id == id).Select(Tmovmag => new
                {
                    testata = Tmovmag,
                    conti = BRIRAFEN.movimentimagazzinoconti.Where(Tconti => Tconti.IdMovimentiMagazzino == Tmovmag.Id).ToList(),
                    iva = BRIRAFEN.movimentimagazzinoiva.Where(Tiva => Tiva.IdMovimentiMagazzino == Tmovmag.Id).ToList()
                }).ToList<dynamic>();

                if (tmp.Count() <= 0) return null;
                // Only the first projected row is used.
                dynamic x = tmp.First();

                GestioneDB.CopiaProprieta(x.testata, mag);
                // Both line lists are created even when no lines exist, so callers get empty
                // collections, not null ones.
                mag.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                foreach (movimentimagazzinoconti item in x.conti)
                {
                    Movimentimagazzinoconti m = new Movimentimagazzinoconti();
                    GestioneDB.CopiaProprieta(item, m);
                    mag.ListaMovimentiConti.Add(m);
                }

                mag.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                foreach (movimentimagazzinoiva item in x.iva)
                {
                    Movimentimagazzinoiva m = new Movimentimagazzinoiva(); 
                    GestioneDB.CopiaProprieta(item, m);
                    mag.ListaMovimentiIva.Add(m);
                }
            }

            return mag;
        }
    }
}

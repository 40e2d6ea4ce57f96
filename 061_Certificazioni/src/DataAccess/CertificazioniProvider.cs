/*
 * Reads data for the certifications module from database contexts and returns it as model objects
 * separate from the entities. Each method opens its own context in a using block, queries it,
 * copies the wanted fields into new objects (often through GestioneDB.CopiaProprieta), then
 * disposes the context before returning. The methods share no state and need no call order.
 */
using Certificazioni.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaContabilita.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;
using Anagraficadati770 = Certificazioni.Model.Anagraficadati770;

namespace Certificazioni.DataAccess
{
    public class CertificazioniProvider
    {
        public CertificazioniProvider()
        {

        }
        public GestioneAnagrafica.Model.Aziende GetAzienda(int idazienda)
        {
            Aziende aziendadacaricare = null;
            aziende aziendadb;

            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Include loads the related anagrafica row in the same query, so its fields can be
                // read below. When no company has the id, the method returns null.
                aziendadb = db.aziende.Include("anagrafica").FirstOrDefault(x => x.Id == idazienda);

                if ( aziendadb != null )
                {
                    aziendadacaricare = new Aziende();
                    aziendadacaricare.Id = (int)aziendadb.Id;
                    aziendadacaricare.Codice = aziendadb.Codice;
                    aziendadacaricare.IdAnagrafica = aziendadb.anagrafica.Id;
                    aziendadacaricare.PartitaIva = aziendadb.anagrafica.PartitaIva;
                    aziendadacaricare.RagionprineVane = aziendadb.anagrafica.RagionprineVane;
                    aziendadacaricare.CodiceFiscale = aziendadb.anagrafica.CodiceFiscale;
                    aziendadacaricare.EsercizioCorrente = aziendadb.EsercizioCorrente;

                }
            }
            return aziendadacaricare; 
        }
        /// <summary>
        /// Builds a new Codiciiva for every row of the codiciiva table, with no filter or ordering,
        /// copying each row's properties into it.
        /// </summary>
        internal ObservableCollection<Codiciiva> GetCodiciIVA()
        {
            ObservableCollection<Codiciiva> listacoming = new ObservableCollection<Codiciiva>();
            listacoming = new ObservableCollection<Codiciiva>();
            using (var gd = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var codiva in gd.codiciiva)
                {
                    var row = new Codiciiva();
                    Libreria.GestioneDB.CopiaProprieta(codiva, row);
                    listacoming.Add(row);
                }
            }
            return listacoming;
        }
        internal Anagraficadati770 GetDati770(int id)
        {
            // The result is never null. When no anagrafica row matches the id, only IdAnagrafica
            // is set and every other field keeps its default.
            Anagraficadati770 dati = new Anagraficadati770();
            dati.IdAnagrafica = id;

            using (var gd = new Libreria.DataContext.LibreriaDBContext())
            {
                var gen770 = gd.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == id);
                if (gen770 != null)
                    GestioneDB.CopiaProprieta(gen770, dati);
            }
            return dati;
        }
        internal ObservableCollection<LibreriaContabilita.Model.Certificazioni> GetCertificazioni(int idazienda, int esercizio, string tipopercipiente, int? Idpercipiente)
        {
            ObservableCollection<LibreriaContabilita.Model.Certificazioni> ElencoCert = new ObservableCollection<LibreriaContabilita.Model.Certificazioni>();
            using (var gd = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only company and year filter the query itself. The subject type and payee
                // filters below run in memory on the loaded list.
                var listCerts = (from Tcert in gd.certificazioni where Tcert.IdAzienda == idazienda && Tcert.Esercizio == esercizio  select new { cert = Tcert }).ToList();
                foreach (var row in listCerts)
                {
                    bool ok = true;
                    // Only "C" and "F" restrict the subject type; any other value, null included,
                    // keeps every type. So "X" with Idpercipiente 5 returns just the rows whose
                    // IdClifor is 5.
                    switch (tipopercipiente)
                    {
                        case "C":
                        case "F":
                            if (row.cert.TipoSoggetto != tipopercipiente)
                                ok = false;
                            break;
                    }

                    // A null or zero Idpercipiente means no payee filter.
                    if (!FunzioniNumeriche.IsNullOrZero(Idpercipiente))
                    { 
                        if (row.cert.IdClifor != Idpercipiente)
                            ok = false;
                    }

                    if (ok)
                    {
                        var gen = new LibreriaContabilita.Model.Certificazioni();
                        GestioneDB.CopiaProprieta(row.cert, gen);
                        ElencoCert.Add(gen);
                    }
                }
            }
            return ElencoCert;
        }

        internal ObservableCollection<Tabelle> CaricaCodiciF24()
        {
            ObservableCollection<Tabelle> listacoming = new ObservableCollection<Tabelle>();
           
            // Uses the files context rather than the main database, keeps only rows whose Tipo is
            // 1247 and copies just Codice and Descrizione into each Tabelle.
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                foreach (var codice in db.tabf24.Where(x => x.Tipo == 1247))
                {
                    Tabelle tb = new Tabelle
                    {
                        Codice = codice.Codice,
                        Descrizione = codice.Descrizione,
                    };
                    listacoming.Add(tb);
                }
            }

            return listacoming;
        }
    }
}

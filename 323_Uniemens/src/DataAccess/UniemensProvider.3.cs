using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        /// <summary>
        /// Builds detached models for every employee row of one company, year and month, each with
        /// bridator child collections. It returns an empty collection when the period has no rows.
        /// </summary>
        private ObservableCollection<Model.Uniemensdipendenti> CaricaUniemensDipendentiCompleto(int idaziendaenti,Int16 anno, Byte mese)
        {
            ObservableCollection<Model.Uniemensdipendenti> Risultato = new ObservableCollection<Model.Uniemensdipendenti>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                // The four Include calls load tags, CIG authorisations, extra info and variations
                // in the same query. The child collections are read after the context is gone only
                // through the models built here, so every child must be copied inside this using
                // block.
                foreach (var recorduniemens in context.uniemensdipendenti.Include("uniemensautorizcig").Include("uniemenstag")
                                                                                                    .Include("uniemensinfoagg").Include("uniemensvariazioni")
                                                                                                    .Where(z => z.IdAziendeEnti == idaziendaenti && z.Anno == anno && z.Mese == mese))
                {
                    Model.Uniemensdipendenti Tuniemensdip = new Model.Uniemensdipendenti();
                    Libreria.GestioneDB.CopiaProprieta(recorduniemens, Tuniemensdip);
                    // The child collections are always replaced with new ones, so a model never
                    // shares a list with the entity it was copied from, and a row with no children
                    // still gets an empty list rather than null.
                    Tuniemensdip.UniemensTag = new ObservableCollection<Model.Uniemenstag>();
                    foreach (var recordtag in recorduniemens.uniemenstag)
                    {
                        Model.Uniemenstag Tunitag = new Model.Uniemenstag();
                        Libreria.GestioneDB.CopiaProprieta(recordtag, Tunitag);
                        // FirstOrDefault returns null when the tag's Causale is not in LCodiciDM,
                        // so reading Descrizione on it throws. Every stored cause must therefore
                        // exist in the code list before the employee records are loaded.
                        Tunitag.CausaleDescrizione = LCodiciDM.FirstOrDefault(z=> z.Codice == recordtag.Causale).Descrizione;
                        Tuniemensdip.UniemensTag.Add(Tunitag);
                    }
                    Tuniemensdip.Variazioni = new ObservableCollection<Model.Uniemensvariazioni>();
                    foreach (var recordvar in recorduniemens.uniemensvariazioni)
                    {
                        Model.Uniemensvariazioni Tuniemensvariazioni = new Model.Uniemensvariazioni();
                        Libreria.GestioneDB.CopiaProprieta(recordvar, Tuniemensvariazioni);
                        Tuniemensdip.Variazioni.Add(Tuniemensvariazioni);
                    }
                    Tuniemensdip.InfoAgg = new ObservableCollection<Model.Uniemensinfoagg>();
                    foreach (var recordia in recorduniemens.uniemensinfoagg)
                    {
                        Model.Uniemensinfoagg Tuniemensia = new Model.Uniemensinfoagg();
                        Libreria.GestioneDB.CopiaProprieta(recordia, Tuniemensia);
                        Tuniemensdip.InfoAgg.Add(Tuniemensia);
                    }
                    Tuniemensdip.UniemensAutorizCig = new ObservableCollection<Model.Uniemensautorizcig>();
                    foreach (var recordac in recorduniemens.uniemensautorizcig)
                    {
                        Model.Uniemensautorizcig Tuniemensac = new Model.Uniemensautorizcig();
                        Libreria.GestioneDB.CopiaProprieta(recordac, Tuniemensac);
                        Tuniemensdip.UniemensAutorizCig.Add(Tuniemensac);
                    }
                    Risultato.Add(Tuniemensdip);
                }
            }
            return Risultato;
        }

        /// <summary>
        /// Reloads one employee row by Id and keeps the name fields from the passed model, since
        /// the reload overwrites the copied columns. If the Id no longer exists, the result is a
        /// blank model that carries only the three name fields.
        /// </summary>
        private Model.Uniemensdipendenti CaricaUniemensDipendente(Model.Uniemensdipendenti Tuniemensdip)
        {
            Model.Uniemensdipendenti Risultato = new Model.Uniemensdipendenti();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                var record = context.uniemensdipendenti.FirstOrDefault(z => z.Id == Tuniemensdip.Id);
                if(record != null)
                    Libreria.GestioneDB.CopiaProprieta(record, Risultato);
                // These assignments run whether or not the row was found, so the display names
                // survive either way.
                Risultato.NomeDipendente   = Tuniemensdip.NomeDipendente;
                Risultato.Cognome    = Tuniemensdip.Cognome;
                Risultato.Nome       = Tuniemensdip.Nome;
            }
            return Risultato;
        }

        /// <summary>
        /// Both arguments are dynamic, so a missing property fails only at runtime. Unlike
        /// CaricaUniemensDipendente, this also copies CodiceFiscale.
        /// </summary>
        private void CaricaTestataDipendente(dynamic origine, dynamic destinazione)
        {
            destinazione.NomeDipendente   = origine.NomeDipendente;
            destinazione.Cognome    = origine.Cognome;
            destinazione.Nome       = origine.Nome;
            destinazione.CodiceFiscale = origine.CodiceFiscale;
        }

        private ObservableCollection<Model.Uniemenssettimane> CaricaUniemensSettimaneDipendente(int iduniemensdipendente)
        {
            // CaricaDati is generic and the filter is applied to what it returns, so the Where may
            // run in memory after every week row has been read rather than in the database.
            IEnumerable<Model.Uniemenssettimane> TuniemensSettimaner = Libreria.GestioneDB.CaricaDati<Model.Uniemenssettimane, Libreria.Model.uniemenssettimane>().Where(z => z.IdUniemensdipendenti == iduniemensdipendente);
            ObservableCollection<Model.Uniemenssettimane> Risultato = new ObservableCollection<Model.Uniemenssettimane>();
            foreach (var record in TuniemensSettimaner)
                Risultato.Add(record);

            return Risultato;
        }

        private ObservableCollection<Model.Uniemensgiorno> CaricaUniemensGiornoDipendente(int iduniemensdipendente)
        {
            ObservableCollection<Model.Uniemensgiorno> TuniemensGiornor = new ObservableCollection<Model.Uniemensgiorno>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recorduniemens in context.uniemensgiorno.Include("uniemensgiornodettaglio").Where(z => z.IdUniemensdipendenti == iduniemensdipendente))
                {
                    Model.Uniemensgiorno Tuniemensgiorno = new Model.Uniemensgiorno();
                    Libreria.GestioneDB.CopiaProprieta(recorduniemens, Tuniemensgiorno);
                    Tuniemensgiorno.Uniemensgiornodettaglio = new ObservableCollection<Model.Uniemensgiornodettaglio>();
                    foreach (var recorddettaglio in recorduniemens.uniemensgiornodettaglio)
                    {
                        Model.Uniemensgiornodettaglio Tunidettaglio = new Model.Uniemensgiornodettaglio();
                        Libreria.GestioneDB.CopiaProprieta(recorddettaglio, Tunidettaglio);
                        Tuniemensgiorno.Uniemensgiornodettaglio.Add(Tunidettaglio);
                    }
                    TuniemensGiornor.Add(Tuniemensgiorno);
                }
            }
            // Days are sorted by Giorno only after loading, because the query has no ordering and
            // the database order is not guaranteed.
            return new ObservableCollection<Model.Uniemensgiorno>(TuniemensGiornor.OrderBy(z => z.Giorno));
        }

        /// <summary>
        /// tipoindice 1 filters by the company-level id, and any other value filters by the
        /// employee id. Tipo further narrows the rows to one tag kind.
        /// </summary>
        private ObservableCollection<Model.Uniemenstag> CaricaUniemensTag(int tipoindice, int idfiltro, Int16 tipo)
        {
            ObservableCollection<Model.Uniemenstag> TuniemensTag = new ObservableCollection<Model.Uniemenstag>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {

                IQueryable<Libreria.Model.uniemenstag> record;
                if (tipoindice == 1)
                    record = context.uniemenstag.Where(z => z.IdUniemensazienda == idfiltro && z.Tipo == tipo);
                else
                    record = context.uniemenstag.Where(z => z.IdUniemensdipendenti == idfiltro && z.Tipo == tipo);

                foreach (var recordtag in record)
                {
                    Model.Uniemenstag Tunitag = new Model.Uniemenstag();
                    Libreria.GestioneDB.CopiaProprieta(recordtag, Tunitag);
                    // Same rule as the full load: a Causale missing from LCodiciDM makes
                    // FirstOrDefault return null and Descrizione throws, ending the whole tag load
                    // for this filter.
                    Tunitag.CausaleDescrizione = LCodiciDM.FirstOrDefault(z => z.Codice == Tunitag.Causale).Descrizione;
                    TuniemensTag.Add(Tunitag);
                }
            }
            return TuniemensTag;
        }

        /// <summary>
        /// Same filtering as the overload above but with no Tipo filter, so tags of every kind for
        /// that id are returned.
        /// </summary>
        private ObservableCollection<Model.Uniemenstag> CaricaUniemensTag(int tipoindice, int idfiltro)
        {
            ObservableCollection<Model.Uniemenstag> TuniemensTag = new ObservableCollection<Model.Uniemenstag>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {

                IQueryable<Libreria.Model.uniemenstag> record;
                if (tipoindice == 1)
                    record = context.uniemenstag.Where(z => z.IdUniemensazienda == idfiltro);
                else
                    record = context.uniemenstag.Where(z => z.IdUniemensdipendenti == idfiltro);

                foreach (var recordtag in record)
                {
                    Model.Uniemenstag Tunitag = new Model.Uniemenstag();
                    Libreria.GestioneDB.CopiaProprieta(recordtag, Tunitag);
                    // A Causale absent from LCodiciDM throws here too. The lookup uses the value
                    // already copied onto the model, so it depends on CopiaProprieta having filled
                    // Causale.
                    Tunitag.CausaleDescrizione = LCodiciDM.FirstOrDefault(z => z.Codice == Tunitag.Causale).Descrizione;
                    TuniemensTag.Add(Tunitag);
                }
            }
            return TuniemensTag;
        }

        /// <summary>
        /// Returns each AnnoMese once, in the order it is first met. Contains on an
        /// ObservableCollection is a linear scan, so the cost grows with the square of the number
        /// of distinct values.
        /// </summary>
        private ObservableCollection<string> CaricaAnnomeseUniemensdipCIG (int iduniemensdipendenti)
        {
            ObservableCollection<string> TlistaAnnomese = new ObservableCollection<string>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                // The projection reads only AnnoMese, so the other CIG columns are not loaded for
                // this list.
                var record = from c in context.uniemenscig.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti)
                             select new Model.Uniemenscig()
                             {
                                 AnnoMese = c.AnnoMese
                             };

                foreach (var recordanmese in record)
                {
                    if(!TlistaAnnomese.Contains(recordanmese.AnnoMese))
                        TlistaAnnomese.Add(recordanmese.AnnoMese);
                }
            }
            
            return TlistaAnnomese;
        }

        private ObservableCollection<Model.Uniemenscig> CaricaUniemensCIG(int iduniemensdipendenti, string annomese)
        {
            ObservableCollection<Model.Uniemenscig> Tuniemenscig = new ObservableCollection<Model.Uniemenscig>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                // Ordered by Settimana so the weeks of one AnnoMese come out in sequence. An
                // annomese with no rows gives an empty collection.
                foreach (var recordcig in context.uniemenscig.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti && z.AnnoMese == annomese).OrderBy(z => z.Settimana))
                {
                    Model.Uniemenscig Tcig = new Model.Uniemenscig();
                    Libreria.GestioneDB.CopiaProprieta(recordcig, Tcig);
                    Tuniemenscig.Add(Tcig);
                }
            }
            return Tuniemenscig; ;
        }

        private ObservableCollection<Model.Uniemensvariazioni> CaricaUniemensVariazioni(int iduniemensdipendenti)
        {
            ObservableCollection<Model.Uniemensvariazioni> Tuniemensvariazioni = new ObservableCollection<Model.Uniemensvariazioni>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recordvar in context.uniemensvariazioni.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti))
                {
                    Model.Uniemensvariazioni Tuniemensvar = new Model.Uniemensvariazioni();
                    Libreria.GestioneDB.CopiaProprieta(recordvar, Tuniemensvar);
                    Tuniemensvariazioni.Add(Tuniemensvar);
                }
            }
            return Tuniemensvariazioni;
        }

        private ObservableCollection<Model.Uniemensmeseprec> CaricaUniemensMesePrec(int iduniemensdipendente)
        {
            ObservableCollection<Model.Uniemensmeseprec> Tlistamp = new ObservableCollection<Model.Uniemensmeseprec>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recordmp in context.uniemensmeseprec.Where(z => z.IdUniemensdipendenti == iduniemensdipendente))
                {

                    Model.Uniemensmeseprec TUniemensmp = new Model.Uniemensmeseprec();
                    Libreria.GestioneDB.CopiaProprieta(recordmp, TUniemensmp);
                    Tlistamp.Add(TUniemensmp);
                }
                // The return sits inside the using block, and the context is disposed as the
                // method exits, after the list is already fully built.
                return Tlistamp;
            }
        }

        private ObservableCollection<Model.Uniemenssettimane> CaricaUniemensSettimaneMPDipendente(int iduniemensmeseprec)
        {
            // Same in-memory filtering as the employee weeks, but the key is the previous-month
            // record id rather than the employee id.
            IEnumerable<Model.Uniemenssettimane> TuniemensSettimaner = Libreria.GestioneDB.CaricaDati<Model.Uniemenssettimane, Libreria.Model.uniemenssettimane>().Where(z => z.IdUniemensmeseprec == iduniemensmeseprec);
            ObservableCollection<Model.Uniemenssettimane> Risultato = new ObservableCollection<Model.Uniemenssettimane>();
            foreach (var record in TuniemensSettimaner)
                Risultato.Add(record);

            return Risultato;
        }

    }
}

/*
 * Reads registry records from the database through LibreriaDBContext, either a single one by Id or
 * a filtered list, and turns each into an Anagrafica holding a fixed set of columns. Both methods
 * fetch the "DENOMURBAN" lookup table before opening their own short-lived context. Both use the
 * same mapping: when a street-type code is set, the legal address becomes the type's description,
 * then the street, then the house number. The list variant adds optional substring filters and
 * sorts the result in memory by RagionprineVane.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        /// <summary>
        /// Returns null when no row has this Id; otherwise returns a new Anagrafica filled from the
        /// first matching row.
        /// </summary>
        public Anagrafica CaricaAnagrafica(int id)
        {
            // The lookup table is read on every call, before the database is touched, so the
            // address can be resolved from it in memory.
            ObservableCollection<Tabelle> TabelleLib_Denominazioni_Urbanistiche = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("DENOMURBAN");
            Anagrafica Risp_Anagrafica = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only these eleven columns are fetched. The anonymous projection means no tracked
                // entity is loaded or returned.
                var record = db.anagrafica.Where(Tana => Tana.Id == id).Select(Tana => new
                {Tana.Id, Tana.RagionprineVane, Tana.CodiceFiscale, Tana.PartitaIva, Tana.IndirizzoLegale, Tana.ComuneLegale, 
                    Tana.CapLegale, Tana.IndirizzoEmailPEC, Tana.FECodiceUfficioPA, Tana.TipologiaIndirizzoLegale, 
                    Tana.NumeroCivicoLegale}).FirstOrDefault();
                if (record == null) return Risp_Anagrafica;
                Risp_Anagrafica = new Anagrafica();
                Risp_Anagrafica.Id = record.Id;
                Risp_Anagrafica.RagionprineVane = record.RagionprineVane;
                Risp_Anagrafica.CodiceFiscale = record.CodiceFiscale;
                Risp_Anagrafica.PartitaIva = record.PartitaIva;
                Risp_Anagrafica.IndirizzoLegale = record.IndirizzoLegale;
                Risp_Anagrafica.ComuneLegale = record.ComuneLegale;
                Risp_Anagrafica.CapLegale = record.CapLegale;
                Risp_Anagrafica.IndirizzoEmailPEC = record.IndirizzoEmailPEC;
                Risp_Anagrafica.FECodiceUfficioPA = record.FECodiceUfficioPA;

                Risp_Anagrafica.IndirizzoLegale = record.IndirizzoLegale;
                // Example: code 3 maps to Descrizione "VIA   ", street "ROMA", number "10", giving
                // "VIA ROMA 10". TrimEnd removes the padding before the single separating space.
                if (!record.TipologiaIndirizzoLegale.IsNullOrZero())
                {
                    var TDenominazioneUrb = TabelleLib_Denominazioni_Urbanistiche.FirstOrDefault(z => z.Codice == record.TipologiaIndirizzoLegale);
                    // A code missing from the lookup table gives an empty prefix. The street and
                    // the number are still appended.
                    Risp_Anagrafica.IndirizzoLegale = TDenominazioneUrb != null ? TDenominazioneUrb.Descrizione.TrimEnd() + " " : String.Empty;
                    Risp_Anagrafica.IndirizzoLegale += record.IndirizzoLegale;
                    // The house number is appended only inside this branch; a record with no
                    // street type keeps the bare street and loses bridator number.
                    if (!String.IsNullOrEmpty(record.NumeroCivicoLegale)) Risp_Anagrafica.IndirizzoLegale += " " + record.NumeroCivicoLegale;
                }
            }
            return Risp_Anagrafica;
        }

        /// <summary>
        /// TAnagrafica serves only as a filter holder, and only its three text fields are read.
        /// Passing null throws as soon as the first field is accessed.
        /// </summary>
        public ObservableCollection<Anagrafica> CaricaListaAnagrafica(Anagrafica TAnagrafica)
        {
            ObservableCollection<Tabelle> TabelleLib_Denominazioni_Urbanistiche = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("DENOMURBAN");
            ObservableCollection<Anagrafica> Risp = new ObservableCollection<Anagrafica>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The query is composed lazily. Filters added below are combined with AND and sent
                // to the database only when the foreach enumerates it.
                var query = db.anagrafica.Select(Tana => new { Tana.Id, Tana.RagionprineVane, Tana.CodiceFiscale, Tana.PartitaIva, Tana.IndirizzoLegale, Tana.ComuneLegale,
                Tana.CapLegale,
                Tana.IndirizzoEmailPEC, Tana.FECodiceUfficioPA, Tana.TipologiaIndirizzoLegale,
                Tana.NumeroCivicoLegale });
                // Each filter is applied only when bridator field is non-empty; an all-empty filter
                // returns every record. Matching is substring, so "ROSS" finds "ROSSI SRL".
                if (!String.IsNullOrEmpty(TAnagrafica.RagionprineVane)) query = query.Where(z => z.RagionprineVane.Contains(TAnagrafica.RagionprineVane));
                // This filter narrows the query already restricted by name, so a record must match
                // every non-empty filter.
                if (!String.IsNullOrEmpty(TAnagrafica.CodiceFiscale)) query = query.Where(z => z.CodiceFiscale.Contains(TAnagrafica.CodiceFiscale));
                if (!String.IsNullOrEmpty(TAnagrafica.PartitaIva)) query = query.Where(z => z.PartitaIva.Contains(TAnagrafica.PartitaIva));

                // Enumeration has to happen inside the using block, because the query needs the
                // context to be open.
                foreach (var record in query)
                {
                    Anagrafica Risp_Anagrafica = new Anagrafica();
                    Risp_Anagrafica.Id = record.Id;
                    Risp_Anagrafica.RagionprineVane = record.RagionprineVane;
                    Risp_Anagrafica.CodiceFiscale = record.CodiceFiscale;
                    Risp_Anagrafica.PartitaIva = record.PartitaIva;
                    Risp_Anagrafica.IndirizzoLegale = record.IndirizzoLegale;
                    Risp_Anagrafica.ComuneLegale = record.ComuneLegale;
                    Risp_Anagrafica.CapLegale = record.CapLegale;
                    Risp_Anagrafica.IndirizzoEmailPEC = record.IndirizzoEmailPEC;
                    Risp_Anagrafica.FECodiceUfficioPA = record.FECodiceUfficioPA;

                    Risp_Anagrafica.IndirizzoLegale = record.IndirizzoLegale;
                    if (!record.TipologiaIndirizzoLegale.IsNullOrZero())
                    {
                        var TDenominazioneUrb = TabelleLib_Denominazioni_Urbanistiche.FirstOrDefault(z => z.Codice == record.TipologiaIndirizzoLegale);
                        Risp_Anagrafica.IndirizzoLegale = TDenominazioneUrb != null ? TDenominazioneUrb.Descrizione.TrimEnd() + " " : String.Empty;
                        Risp_Anagrafica.IndirizzoLegale += record.IndirizzoLegale;
                        if (!String.IsNullOrEmpty(record.NumeroCivicoLegale)) Risp_Anagrafica.IndirizzoLegale += " " + record.NumeroCivicoLegale;
                    }
                    Risp.Add(Risp_Anagrafica);
                }
            }
            // Sorting runs in memory after the mapping, on the loaded names. A new collection is
            // returned, and Risp itself is left unsorted. With the default string comparer, null
            // names sort first.
            ObservableCollection<Anagrafica> RispOrderby = new ObservableCollection<Anagrafica>(Risp.OrderBy(z => z.RagionprineVane));
            return RispOrderby;
        }

    }
}

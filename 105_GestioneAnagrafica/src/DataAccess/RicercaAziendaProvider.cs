/*
 * Reads company records by joining the aziende and anagrafica tables on IdAnagrafica and copying
 * each joined row into an Aziende model object. GetAziende loads every company into an
 * ObservableCollection, and GetAziendeFiltrate narrows that full list in memory by one field
 * picked with a one-letter code. GetAzienda runs the same join restricted to one Id and also
 * copies CodiceSia, which the list does not load. GetIdStudio reads only the aziende table. Each
 * method opens and disposes its own LibreriaDBContext, so calls share no state apart from the
 * static NomeDLL field.
 */
using GestioneAnagrafica.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestioneAnagrafica.DataAccess
{
    public static class RicercaAziendaProvider
    {
        /// <summary>
        /// carico una lista di aziende dall'archivio
        /// </summary>
        public static ObservableCollection<Aziende> GetAziende()
        {
            var i = new ObservableCollection<Aziende>();
            i.Clear();
            // The context is disposed when the using block ends, so ToList below must run the
            // query and pull every row into memory before the loop.
            using (Libreria.DataContext.LibreriaDBContext objlib = new Libreria.DataContext.LibreriaDBContext())
            {
                // Inner join: a company whose IdAnagrafica matches no anagrafica row is left out
                // of the list, and one matching several rows appears once per match.
                var ret = objlib.aziende.Join(objlib.anagrafica,
                    Taziende => Taziende.IdAnagrafica,
                    Tanagrafica => Tanagrafica.Id,
                    (Taziende, Tanagrafica) => new
                    {
                        Taziende.Id,
                        Taziende.IdAnagrafica,
                        Taziende.Codice,
                        Tanagrafica.RagionprineVane,
                        Tanagrafica.CodiceFiscale,
                        Tanagrafica.PartitaIva,
                        Tanagrafica.DescrizioneInterna,
                        Taziende.EsercizioCorrente,
                        Taziende.DataInizioAttivita,
                        Taziende.DataFineAttivita,
                        Taziende.Studio,
                        Taziende.StrutturaBilancio,
                        Taziende.IrregolaritaContributiva,
                        Taziende.swEsclusioneDecontribuzioneSUD,
                        Taziende.swPassaggioCentroPaghe,
                        Taziende.EmailFiscalista
                    }).ToList();
                foreach (var x in ret)
                {
                    Aziende Wrow = new Aziende();
                    Wrow.Id = x.Id;
                    Wrow.IdAnagrafica = x.IdAnagrafica;
                    Wrow.Codice = x.Codice;
                    Wrow.RagionprineVane = x.RagionprineVane;
                    Wrow.CodiceFiscale = x.CodiceFiscale;
                    Wrow.PartitaIva = x.PartitaIva;
                    // Null or empty DescrizioneInterna falls back to RagionprineVane, so the "I"
                    // filter in GetAziendeFiltrate then searches the company name instead.
                    if (string.IsNullOrEmpty(x.DescrizioneInterna))
                        Wrow.DescrizioneInterna = x.RagionprineVane;
                    else
                        Wrow.DescrizioneInterna = x.DescrizioneInterna;
                    Wrow.EsercizioCorrente = x.EsercizioCorrente;
                    Wrow.DataInizioAttivita = x.DataInizioAttivita;
                    Wrow.DataFineAttivita = x.DataFineAttivita;
                    // The Studio column is exposed on the model as IdStudio.
                    Wrow.IdStudio = x.Studio;
                    Wrow.StrutturaBilancio = x.StrutturaBilancio;
                    Wrow.IrregolaritaContributiva= x.IrregolaritaContributiva;
                    Wrow.swEsclusioneDecontribuzioneSUD = x.swEsclusioneDecontribuzioneSUD;
                    Wrow.swPassaggioCentroPaghe = x.swPassaggioCentroPaghe;
                    Wrow.EmailFiscalista = x.EmailFiscalista;
                    i.Add(Wrow);
                }
                // Returning inside the using still disposes the context, but the collection is
                // already fully built in memory.
                return i;
            }
        }
        /// <summary>
        /// effettuo una query filtrata
        /// </summary>
        internal static IEnumerable<Aziende> GetAziendeFiltrate(string tiporicerca, string StringaVaiA)
        {
            // Filtering happens in memory, so every call reloads the whole joined table first and
            // then discards what does not match.
            var ret = GetAziende();
            // A null or empty search string returns the full list unfiltered, and so does any
            // tiporicerca other than the five codes below.
            if (!string.IsNullOrEmpty(StringaVaiA))
            {
                switch (tiporicerca)
                {
                    case "C":
                        // "C" is an exact numeric match: "12" keeps only Codice 12. The
                        // ObservableCollection constructor enumerates at once, so text that
                        // Convert.ToInt16 cannot parse, such as "abc" or "70000", throws here
                        // rather than later.
                        ret = new ObservableCollection<Aziende>(ret.Where(c => c.Codice == Convert.ToInt16(StringaVaiA)));
                        break;
                    case "R":
                        // Both sides are upper-cased, making this a case-insensitive substring
                        // test: "ros" matches "ROSSI SRL".
                        ret = new ObservableCollection<Aziende>(ret.Where(c => c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "P":
                        // A company with a null PartitaIva throws here when the "P" filter runs;
                        // the same applies to CodiceFiscale under "F" and RagionprineVane under
                        // "R".
                        ret = new ObservableCollection<Aziende>(ret.Where(c => c.PartitaIva.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "F":
                        ret = new ObservableCollection<Aziende>(ret.Where(c => c.CodiceFiscale.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "I":
                        // Because GetAziende filled empty descriptions from RagionprineVane, this
                        // filter effectively matches the internal description or, when absent, the
                        // name.
                        ret = new ObservableCollection<Aziende>(ret.Where(c => c.DescrizioneInterna.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                }
            }
            return ret;
        }

        /// <summary>
        /// Unlike GetAziende, the Id filter and FirstOrDefault are applied in the database query,
        /// so only one row is fetched; null is returned when no joined row has that Id.
        /// </summary>
        public static Aziende GetAzienda(int idazienda)
        {
            Aziende record = null;
            using (Libreria.DataContext.LibreriaDBContext objlib = new Libreria.DataContext.LibreriaDBContext())
            {
                var x = objlib.aziende.Join(objlib.anagrafica,
                    Taziende => Taziende.IdAnagrafica,
                    Tanagrafica => Tanagrafica.Id,
                    (Taziende, Tanagrafica) => new
                    {
                        Taziende,
                        Tanagrafica
                    }).Where(h => h.Taziende.Id == idazienda)
                    .Select(x => new
                    {
                        x.Taziende.Id,
                        x.Taziende.IdAnagrafica,
                        x.Taziende.Codice,
                        x.Tanagrafica.RagionprineVane,
                        x.Tanagrafica.CodiceFiscale,
                        x.Tanagrafica.PartitaIva,
                        x.Tanagrafica.CodiceSia,
                        x.Tanagrafica.DescrizioneInterna,
                        x.Taziende.EsercizioCorrente,
                        x.Taziende.DataInizioAttivita,
                        x.Taziende.DataFineAttivita,
                        x.Taziende.Studio,
                        x.Taziende.StrutturaBilancio,
                        x.Taziende.IrregolaritaContributiva,
                        x.Taziende.swEsclusioneDecontribuzioneSUD,
                        x.Taziende.swPassaggioCentroPaghe,
                        x.Taziende.EmailFiscalista,
                        
                    }).FirstOrDefault();
                // x is null when the Id does not exist or the company has no matching anagrafica
                // row; record then stays null.
                if (x != null)
                {
                    record = new Aziende();
                    record.Codice = x.Codice;
                    record.Id = x.Id;
                    record.IdAnagrafica = x.IdAnagrafica;
                    record.PartitaIva = x.PartitaIva;
                    record.RagionprineVane = x.RagionprineVane;
                    record.CodiceFiscale = x.CodiceFiscale;
                    record.EsercizioCorrente = x.EsercizioCorrente;
                    record.StrutturaBilancio = x.StrutturaBilancio;
                    // CodiceSia is loaded only by this method, not by GetAziende.
                    record.CodiceSia = x.CodiceSia;
                    record.DataInizioAttivita = x.DataInizioAttivita;
                    record.DataFineAttivita = x.DataFineAttivita;
                    record.IdStudio = x.Studio;
                    record.StrutturaBilancio = x.StrutturaBilancio;
                    record.IrregolaritaContributiva = x.IrregolaritaContributiva;
                    record.swEsclusioneDecontribuzioneSUD = x.swEsclusioneDecontribuzioneSUD;
                    record.swPassaggioCentroPaghe = x.swPassaggioCentroPaghe;
                    record.EmailFiscalista = x.EmailFiscalista;
                }
                return record;
            }
        }
        /// <summary>
        /// Queries aziende alone without the anagrafica join, so a company lacking an anagrafica
        /// row still yields its studio here while GetAzienda returns null for it.
        /// </summary>
        public static int? GetIdStudio(int? idazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext objctx = new Libreria.DataContext.LibreriaDBContext())
            {
                var azienda = objctx.aziende.FirstOrDefault(x => x.Id == idazienda);
                // Returns null both when no company matches and, on the next line, when the
                // matching company's Studio is itself null; callers cannot tell these apart.
                if (azienda == null) return null;
                return azienda.Studio;
            }
        }

        /// <summary>
        /// Public and not readonly, so any code can reassign it for every user of this class.
        /// </summary>
        public static string NomeDLL = "GestioneAnagrafica";
    }
}

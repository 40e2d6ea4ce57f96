/*
 * Reads facility and channel-manager configuration data from the Libreria database and turns
 * entity rows into new model objects through GestioneDB.CopiaProprieta. Each loading method opens
 * its own LibreriaDBContext and disposes it before returning, so callers get objects that no
 * longer depend on that context. CaricaDatiConfigurazione reads the facility's channel-manager
 * settings and then gathers room types, board arrangements, price lists and clients. It also
 * matches each room type to its mapping codes in the TCM parameter table. AggiornaConfigurazione
 * picks a code offset from the manager type and passes it to the overload that takes a length.
 */
using Libreria;
using Libreria.DataContext;
using ChannelManager.Model;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Builds detached copies of each facility, adding bridator company code, activity code and
        /// legal-seat municipality. Facilities without a matching activity or company are left out
        /// by the inner joins.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            var lista = new ObservableCollection<Strutturericettive>();
            using (var db = new LibreriaDBContext())
            {
                var item = from strutturericettive in db.strutturericettive
                           join aziendeattivita in db.aziendeattivita on strutturericettive.IdAttivita equals aziendeattivita.Id
                           join aziende in db.aziende on aziendeattivita.IdAziende equals aziende.Id
                           select new { strutturericettive, aziende, aziendeattivita, Sede = new { AziendeSedi = aziendeattivita.aziendesedi, AnagraficaSede = aziendeattivita.aziendesedi.anagrafica } };

                // Enumerating the query runs it against the open context, so this loop must finish
                // before the using block disposes db.
                foreach (var t in item)
                {
                    // A fresh instance is filled instead of returning the tracked entity, so the
                    // extra display fields are set on an object that does not belong to the
                    // context.
                    var strutturericettive = new Strutturericettive();
                    GestioneDB.CopiaProprieta(t.strutturericettive, strutturericettive);
                    if (t.aziende != null)
                        strutturericettive.CodiceAzienda = t.aziende.Codice;
                    if (t.aziendeattivita != null)
                    {
                        strutturericettive.CodiceAttivita = t.aziendeattivita.Codice;
                        if (t.Sede != null && t.Sede.AnagraficaSede != null && !string.IsNullOrEmpty(t.Sede.AnagraficaSede.ComuneLegale))
                        {
                            strutturericettive.CodiceCatastaleSede = t.Sede.AnagraficaSede.ComuneLegale;
                            // First throws InvalidOperationException if the legal-seat code has no
                            // entry in ListaComuni, which aborts the whole load.
                            var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(o => o.Codice ==  t.Sede.AnagraficaSede.ComuneLegale);

                            strutturericettive.ComuneSede = comune.Descrizione;
                            strutturericettive.ProvinciaSede = comune.CodiceAuto;
                        }
                    }
                    lista.Add(strutturericettive);
                }
            }
            return lista;
        }
        internal ParametriConfigurazione CaricaDatiConfigurazione(int idstruttura)
        {
            // The four lists are created up front, so a query with no rows leaves an empty
            // collection rather than null.
            var newparametri = new ParametriConfigurazione();
            newparametri.ListaTipologie = new ObservableCollection<Tipologierisorse>();
            newparametri.ListaListini = new ObservableCollection<Ctrhotel>();
            newparametri.ListaArrangiamenti = new ObservableCollection<Servizi>();
            newparametri.ListaClifor = new ObservableCollection<Clifor>();
            using (var db = new LibreriaDBContext())
            {
               // First throws if no facility has this id, so callers must pass an existing one.
               var strutturericettive = db.strutturericettive.First(x => x.Id == idstruttura);
                newparametri.Tipo = strutturericettive.TipoChannelManager;
                newparametri.CodiceHotel = strutturericettive.CodiceHotelChannelManager;
                newparametri.Utente = strutturericettive.UtenteChannelManager;
                newparametri.Password = strutturericettive.PasswordChannelManager;
                newparametri.sw2Vie = strutturericettive.sw2Vie;
                newparametri.TipoInvioAutomaticoDisponibilita = strutturericettive.TipoInvioAutomaticoDisponibilita;
               
                foreach (var t in db.tipologierisorse.Where(x=>x.Tipo=="C"))
                {
                    var tipo = new Tipologierisorse();
                    GestioneDB.CopiaProprieta(t, tipo);

                    newparametri.ListaTipologie.Add(tipo);
                }

                foreach (var tipo in newparametri.ListaTipologie)
                {
                    // The id is padded to ten digits to match the fixed-width TCM codes. For
                    // example, Id 42 becomes "0000000042".
                    string id = tipo.Id.ToString("0000000000");
                    bool soloverivecchi = false;
                    // If even one TCM code contains a non-digit, the old layout is assumed for
                    // every row. This scan does not depend on tipo, so each room type gets the
                    // same result.
                    foreach (var p in db.tabellaparametri.Where(x=>x.TipoTabella=="TCM"))
                    {
                        if (!System.Text.RegularExpressions.Regex.IsMatch(p.Codice, "^\\d+$"))
                        {
                            soloverivecchi = true;
                            break;
                        }
                    }
                    IQueryable<tabellaparametri> codicihotel=null;

                    if (!soloverivecchi)
                        codicihotel = db.tabellaparametri.Where(x => x.TipoTabella == "TCM" && x.Codice.Substring(10, 10) == id);
                    else
                    {
                        // Old layout: the room type is the last five digits of the id, read at
                        // offset 15, or 32 for HotelBB. For example, "0000000042" becomes "00042",
                        // which is compared with Codice characters 15 to 19.
                        int lenght=15;
                        if (newparametri.Tipo == "HotelBB")
                            lenght = 32;
                        id = id.Substring(5, 5);
                        codicihotel = db.tabellaparametri.Where(x => x.TipoTabella == "TCM" && x.Codice.Substring(lenght, 5) == id);
                    }
                    foreach (var c in codicihotel)
                    {
                        // An all-digit code fills the first free IdChannelManager slot from its
                        // first ten characters. A fifth match is ignored, and a code shorter than
                        // ten characters or above Int32.MaxValue makes Substring or Convert throw.
                        if (System.Text.RegularExpressions.Regex.IsMatch(c.Codice, "^\\d+$"))
                        {
                            if (!tipo.IdChannelManager1.HasValue)
                                tipo.IdChannelManager1 = System.Convert.ToInt32(c.Codice.Substring(0, 10));
                            else if (!tipo.IdChannelManager2.HasValue)
                                tipo.IdChannelManager2 = System.Convert.ToInt32(c.Codice.Substring(0, 10));
                            else if (!tipo.IdChannelManager3.HasValue)
                                tipo.IdChannelManager3 = System.Convert.ToInt32(c.Codice.Substring(0, 10));
                            else if (!tipo.IdChannelManager4.HasValue)
                                tipo.IdChannelManager4 = System.Convert.ToInt32(c.Codice.Substring(0, 10));

                        }
                        else
                        {
                            // A code with any non-digit fills the first null CodiceChannelManager
                            // slot with its first 15 characters, trimmed. There are five slots,
                            // and further matches are dropped. The code must be at least 15
                            // characters long.
                            if (tipo.CodiceChannelManager == null)
                                tipo.CodiceChannelManager = c.Codice.Substring(0, 15).Trim();
                            else if (tipo.CodiceChannelManager1 == null)
                                tipo.CodiceChannelManager1 = c.Codice.Substring(0, 15).Trim();
                            else if (tipo.CodiceChannelManager2 == null)
                                tipo.CodiceChannelManager2 = c.Codice.Substring(0, 15).Trim();
                            else if (tipo.CodiceChannelManager3 == null)
                                tipo.CodiceChannelManager3 = c.Codice.Substring(0, 15).Trim();
                            else if (tipo.CodiceChannelManager4 == null)
                                tipo.CodiceChannelManager4 = c.Codice.Substring(0, 15).Trim();

                        }
                    }
                  
                }
                // The sort builds a new collection, which replaces the instance created at the
                // start, so ordering by Ordine and then Codice happens only after every mapping
                // has been assigned.
                newparametri.ListaTipologie = new ObservableCollection<Tipologierisorse>(newparametri.ListaTipologie.OrderBy(o => o.Ordine).ThenBy(z => z.Codice));
                // Only articles whose htlTipoServizio is "A" count as board arrangements. They are
                // listed by description.
                foreach (var arrangiamenti in db.articoli.Where(x => x.htlTipoServizio == "A"))
                {
                    var art = new Servizi();
                    GestioneDB.CopiaProprieta(arrangiamenti, art);

                    newparametri.ListaArrangiamenti.Add(art);
                }
                newparametri.ListaArrangiamenti = new ObservableCollection<Servizi>(newparametri.ListaArrangiamenti.OrderBy(z => z.Descrizione));
                // Only price lists with TipoListino "P" are loaded. They are sorted by description
                // below.
                foreach (var listini in db.ctrhotel.Where(x => x.TipoListino == "P" ))
                {
                    var art = new Ctrhotel();
                    GestioneDB.CopiaProprieta(listini, art);

                    newparametri.ListaListini.Add(art);
                }
                newparametri.ListaListini = new ObservableCollection<Ctrhotel>(newparametri.ListaListini.OrderBy(z => z.Descrizione));

                // The inner join drops clients that have no matching anagrafica row. The filter
                // keeps only rows with this htlTipoCliente value.
                var clifored = from clifor in db.clifor
                               join anagrafica in db.anagrafica on clifor.IdAnagrafica equals anagrafica.Id
                               where clifor.htlTipoCliente == 12971
                               select new { clifor, anagrafica };
                foreach (var clifor in clifored)
                {
                    var cli = new Clifor();
                    GestioneDB.CopiaProprieta(clifor.clifor, cli);
                    // The display name comes from the joined anagrafica row, and the list below is
                    // sorted by it.
                    if (clifor.anagrafica != null)
                        cli.RagionprineVane = clifor.anagrafica.RagionprineVane;
                    newparametri.ListaClifor.Add(cli);
                }
                newparametri.ListaClifor = new ObservableCollection<Clifor>(newparametri.ListaClifor.OrderBy(z => z.RagionprineVane));
            }
            return newparametri;
        }

        internal void AggiornaConfigurazione(int idstruttura, ParametriConfigurazione parametri)
        {
            // The code offset is 15 by default and 32 for HotelBB or BookingExpert. The same width
            // is used for the old layout that CaricaDatiConfigurazione reads.
            int lenght = 15;
            if (parametri.Tipo == "HotelBB" || parametri.Tipo == "BookingExpert")
                lenght = 32;
            AggiornaConfigurazione(idstruttura, parametri, lenght);
        }
    }
}

/*
 * Saves and reloads the channel-manager mapping for a hotel structure, and reads contract room
 * counts and prices for a given day. AggiornaConfigurazione writes the structure's connection
 * settings and rebuilds every "TCM" row in tabellaparametri from the room-type list. It also
 * copies channel ids and codes onto arrangements, price lists and customers. caricaDatiInvio reads
 * those rows back, parsing each Codice into a room-type id and a code slot. CaricaCamereContratto
 * and CaricaprezziListino share one lookup: the latest contract date row starting on or before the
 * day picks the season whose data is read.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using ChannelManager.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Writes the edited configuration in three commits: structure fields first, then the
        /// removal of the old "TCM" rows, then every added row and entity update together. If a
        /// later step throws, the earlier commits stay saved. Every First() here throws when the id
        /// is not found.
        /// </summary>
        internal void AggiornaConfigurazione(int idstruttura, ParametriConfigurazione parametri, int lunghezza)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var struttura = context.strutturericettive.Where(x => x.Id == idstruttura).First();
                struttura.TipoChannelManager = parametri.Tipo;
                struttura.CodiceHotelChannelManager = parametri.CodiceHotel;
                struttura.UtenteChannelManager = parametri.Utente;
                struttura.PasswordChannelManager = parametri.Password;
                struttura.sw2Vie = parametri.sw2Vie;
                struttura.TipoInvioAutomaticoDisponibilita = parametri.TipoInvioAutomaticoDisponibilita;
                context.SaveChanges();

                // Deletes "TCM" rows one at a time, saving after each, until none are left. No
                // structure filter is applied, so all such rows go, whatever idstruttura is. They
                // are rebuilt below only from parametri.ListaTipologie.
                while (context.tabellaparametri.Where(x => x.TipoTabella == "TCM").FirstOrDefault() != null)
                {
                    context.Remove(context.tabellaparametri.Where(x => x.TipoTabella == "TCM").First());
                    context.SaveChanges();
                }

                foreach (var tipologia in parametri.ListaTipologie)
                {
                    var tr = context.tipologierisorse.Where(x => x.Id == tipologia.Id).First();

                    // Clearing first means a null or zero id in the parameters removes any stored
                    // mapping instead of leaving the old one.
                    tr.IdChannelManager = null;
                    if (!tipologia.IdChannelManager.IsNullOrZero())
                        tr.IdChannelManager = tipologia.IdChannelManager;

                    if (!tipologia.IdChannelManager1.IsNullOrZero())
                    {
                        var channel = new tabellaparametri() { TipoTabella = "TCM" };
                        var id = tipologia.IdChannelManager1;
                        // Numeric slots give a 20-digit key: channel id and room-type id, each
                        // zero-padded to 10. For example, id 12 and room type 7 give "0000000012"
                        // + "0000000007". On load, that all-digit form is recognised and the room
                        // type is read from characters 10 to 19.
                        channel.Codice = id.Value.ToString("0000000000") + tr.Id.ToString("0000000000");
                        channel.Valori = " ";
                        context.Add(channel);
                    }
                    if (!tipologia.IdChannelManager2.IsNullOrZero())
                    {
                        var channel = new tabellaparametri() { TipoTabella = "TCM" };
                        var id = tipologia.IdChannelManager2;
                        channel.Codice = id.Value.ToString("0000000000") + tr.Id.ToString("0000000000");
                        channel.Valori = " ";
                        tabellaparametri new4 = channel;
                        context.Add(new4);
                    }
                    if (!tipologia.IdChannelManager3.IsNullOrZero())
                    {
                        var channel = new tabellaparametri() { TipoTabella = "TCM" };
                        var id = tipologia.IdChannelManager3;
                        channel.Codice = id.Value.ToString("0000000000") + tr.Id.ToString("0000000000");
                        channel.Valori = " ";
                        tabellaparametri new5 = channel;
                        context.Add(new5);
                    }

                    if (!tipologia.IdChannelManager4.IsNullOrZero())
                    {
                        var channel = new tabellaparametri() { TipoTabella = "TCM" };
                        var id = tipologia.IdChannelManager4;
                        channel.Codice = id.Value.ToString("0000000000") + tr.Id.ToString("0000000000");
                        channel.Valori = " ";
                        tabellaparametri new6 = channel;
                        context.Add(new6);
                    }
                    if (!string.IsNullOrEmpty(tipologia.CodiceChannelManager))
                    {
                        var channel = new tabellaparametri() { TipoTabella = "TCM" };
                        // Text codes are right-padded to lunghezza and followed by the room-type
                        // id in 5 digits. For example, "ABC" with lunghezza 10 and room type 7
                        // gives "ABC       00007". The loader must be called with the same length
                        // to split this back apart.
                        channel.Codice = tipologia.CodiceChannelManager.PadRight(lunghezza) + tr.Id.ToString("00000");
                        channel.Valori = " ";
                        tabellaparametri newTipo = channel;
                        context.Add(newTipo);
                    }
                    // Covers CodiceChannelManager1 to CodiceChannelManager4 by reflected property
                    // name. Each non-empty one becomes its own row in the same padded format as
                    // the main code.
                    for (int i = 1; i < 5; i++)
                    {
                        var prop = "CodiceChannelManager" + i.ToString();
                        var value = tipologia.GetType().GetProperty(prop).GetValue(tipologia, null) as string;
                        if (!string.IsNullOrEmpty(value))
                        {
                            var channel = new tabellaparametri() { TipoTabella = "TCM" };
                            channel.Codice = value.PadRight(lunghezza) + tr.Id.ToString("00000");
                            channel.Valori = " ";
                            tabellaparametri new1 = channel;
                            context.Add(new1);
                        }
                    }
                }

                foreach (var arrangiamento in parametri.ListaArrangiamenti)
                {
                    // An arrangement's id and code are both reset, so empty values in the
                    // parameters clear what was stored.
                    var x = context.articoli.Where(x => x.Id == arrangiamento.Id).First();
                    x.IdChannelManager = null;
                    x.CodiceChannelManager = null;
                    if (!arrangiamento.IdChannelManager.IsNullOrZero())
                        x.IdChannelManager = arrangiamento.IdChannelManager;
                    if (!string.IsNullOrEmpty(arrangiamento.CodiceChannelManager))
                        x.CodiceChannelManager = arrangiamento.CodiceChannelManager;
                }

                foreach (var listino in parametri.ListaListini)
                {
                    var x = context.ctrhotel.Where(x => x.Id == listino.Id).First();
                    x.IdChannelManager = null;
                    if (!listino.IdChannelManager.IsNullOrZero())
                        x.IdChannelManager = listino.IdChannelManager;
                }

                // Customers with neither an id nor a code are skipped. For the rest, only the id
                // is reset; an empty code leaves the stored code unchanged.
                foreach (var clifor in parametri.ListaClifor.Where(x => x.IdChannelManager != null || x.CodiceChannelManager != null))
                {
                    var x = context.clifor.Where(x => x.Id == clifor.Id).First();
                    x.IdChannelManager = null;
                    if (!clifor.IdChannelManager.IsNullOrZero())
                        x.IdChannelManager = clifor.IdChannelManager;
                    if (!string.IsNullOrEmpty(clifor.CodiceChannelManager))
                        x.CodiceChannelManager = clifor.CodiceChannelManager;
                }

                context.SaveChanges();
            }
        }


        /// <summary>
        /// Without a length, text codes are split at 10 characters, the default set in
        /// caricaDatiInvio.
        /// </summary>
        public Parametriinvio CaricaDatiInvio(int idstruttura)
        {
            return this.caricaDatiInvio(idstruttura, new int?());
        }

        public Parametriinvio CaricaDatiInvio(int idstruttura, int length)
        {
            return this.caricaDatiInvio(idstruttura, new int?(length));
        }

        /// <summary>
        /// Builds the send parameters from two sources. Room types come from the table, and room
        /// types are also added from the "TCM" rows, whose codes fill five code slots. Price lists
        /// are then added, and both lists are sorted.
        /// </summary>
        private Parametriinvio caricaDatiInvio(int idstruttura, int? length)
        {
            // Under licence "463", structure 2 is read as structure 1. This remapped id is used
            // for the struttura lookup below.
            if (InfoGlobali.LicenzaUso == "463" && idstruttura == 2)
                idstruttura = 1;
            if (!length.HasValue)
                length = new int?(10);

            Parametriinvio parametriinvio = new Parametriinvio();
            parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>();
            parametriinvio.ListaListini = new ObservableCollection<Ctrhotel>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                strutturericettive struttura = context.strutturericettive.Where(x => x.Id == idstruttura).First();
                // Under licence "744", room types are taken from the table only for structure 2,
                // and from "TCM" rows only for structure 1. Under any other licence, both sources
                // are used.
                if (InfoGlobali.LicenzaUso != "744" || InfoGlobali.LicenzaUso == "744" && idstruttura == 2)
                {
                    // Selects room types of type "C" that have a nonzero channel id or overbooking
                    // enabled, and marks each copy as selected.
                    foreach (var tiporicettivo in context.tipologierisorse.Where(x => x.Tipo == "C" && ((x.IdChannelManager != null && x.IdChannelManager != 0) || x.swOverbooking == true)))
                    {
                        Tipologierisorse tipologie = new Tipologierisorse();
                        GestioneDB.CopiaProprieta(tiporicettivo, tipologie);
                        tipologie.Selezione = true;
                        parametriinvio.ListaTipologie.Add(tipologie);
                    }
                }

                if (InfoGlobali.LicenzaUso != "744" || InfoGlobali.LicenzaUso == "744" && idstruttura == 1)
                {
                    foreach (tabellaparametri tabellaparametro in context.tabellaparametri.Where(x => x.TipoTabella == "TCM").ToList())
                    {
                        int idtipol = 0;
                        // All-digit codes are treated as the 20-digit numeric form. Any other code
                        // is read as the padded text form, where the room-type id is the 5
                        // characters right after the first length characters.
                        if (System.Text.RegularExpressions.Regex.IsMatch(tabellaparametro.Codice, @"^\d+$"))
                            idtipol = int.Parse(tabellaparametro.Codice.Substring(10, 10));
                        else
                            idtipol = int.Parse(tabellaparametro.Codice.Substring((int)length, 5));

                        Tipologierisorse tipologia = parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == idtipol);

                        // A room type that has a "TCM" row but did not pass the filter above is
                        // loaded by id and added, so every mapped type appears in the result.
                        if (tipologia == null)
                        {
                            tipologia = new Tipologierisorse();
                            var trik = context.tipologierisorse.FirstOrDefault(x => x.Id == idtipol);
                            GestioneDB.CopiaProprieta(trik, tipologia);
                            tipologia.Selezione = true;
                            parametriinvio.ListaTipologie.Add(tipologia);
                        }
                        // Fills the first empty code slot, in order from CodiceChannelManager to
                        // CodiceChannelManager4. After five rows for one room type, further rows
                        // are ignored. For numeric rows with the default length, the slot receives
                        // the 10-digit channel id.
                        if (tipologia.CodiceChannelManager == null)
                            tipologia.CodiceChannelManager = tabellaparametro.Codice.Substring(0, (int)length).Trim();
                        else if (tipologia.CodiceChannelManager1 == null)
                            tipologia.CodiceChannelManager1 = tabellaparametro.Codice.Substring(0, (int)length).Trim();
                        else if (tipologia.CodiceChannelManager2 == null)
                            tipologia.CodiceChannelManager2 = tabellaparametro.Codice.Substring(0, (int)length).Trim();
                        else if (tipologia.CodiceChannelManager3 == null)
                            tipologia.CodiceChannelManager3 = tabellaparametro.Codice.Substring(0, (int)length).Trim();
                        else if (tipologia.CodiceChannelManager4 == null)
                            tipologia.CodiceChannelManager4 = tabellaparametro.Codice.Substring(0, (int)length).Trim();
                    }
                }

                // The collection is replaced rather than sorted in place: ordered by Ordine, then
                // by Codice.
                parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(parametriinvio.ListaTipologie.OrderBy(o => o.Ordine).ThenBy(z => z.Codice));

                // Only price lists not flagged as series (swSerie null or false) and with a
                // nonzero channel id are included.
                foreach (var listino in context.ctrhotel.Where(x => (x.swSerie == null || x.swSerie == false) && x.IdChannelManager != null && x.IdChannelManager != 0))
                {
                    Ctrhotel ctrhotel = new Ctrhotel();
                    GestioneDB.CopiaProprieta(listino, ctrhotel);
                    ctrhotel.Selezione = true;
                    parametriinvio.ListaListini.Add(ctrhotel);
                }
                parametriinvio.ListaListini = new ObservableCollection<Ctrhotel>(parametriinvio.ListaListini.OrderBy(z => z.Descrizione));
            }

            return parametriinvio;
        }

        /// <summary>
        /// Returns the contract room count for one price list, room type and day, or 0 when no
        /// season or room-type row applies. For example, a base of 5 rooms plus modifications of +2
        /// and -1 covering the day gives 6.
        /// </summary>
        internal int CaricaCamereContratto(int idlistino, int idtipologia, DateTime giorno)
        {
            int num1 = 0;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The date row with the latest DataInizio not after giorno decides which season is
                // in force on that day.
                var ctrHotelDate = context.ctrhoteldate.Where(x => x.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idlistino && x.DataInizio <= giorno).OrderByDescending(o => o.DataInizio).FirstOrDefault();
                if (ctrHotelDate != null)
                {
                    int ctrHotelStagioni = ctrHotelDate.IdCtrHotelStagioni;
                    var ctrHotelTipologie = context.ctrhoteltipologie.Where(x => x.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idlistino && x.IdTipologieRisorse == idtipologia && x.IdCtrHotelStagioni == ctrHotelStagioni).FirstOrDefault();
                    if (ctrHotelTipologie != null)
                    {
                        // A null NumeroCamere counts as 0, but modifications are still added to
                        // it.
                        if (ctrHotelTipologie.NumeroCamere.HasValue)
                            num1 = ctrHotelTipologie.NumeroCamere.Value;
                        // Every modification whose range includes giorno (both ends inclusive) for
                        // this price list and room type is summed in.
                        foreach (var modifiche in context.ctrhotelmodifiche.Where(x => x.ctrhotelriferimenti.IdCtrHotel == idlistino && x.DataInizio <= giorno && x.DataFine >= giorno && x.IdTipologieRisorse == idtipologia))
                            num1 += modifiche.NumeroCamere;
                    }
                }
            }
            return num1;
        }

        /// <summary>
        /// Returns copies of every price row for the room type in the season in force on giorno.
        /// The result is empty when no date row starts on or before that day.
        /// </summary>
        internal ObservableCollection<Ctrhotelprezzi> CaricaprezziListino(int idlistino, int idtipologia, DateTime giorno)
        {
            var listaprezzi = new ObservableCollection<Ctrhotelprezzi>();

            using (LibreriaDBContext context = new LibreriaDBContext()) 
            {
                var ctrHotelDate = context.ctrhoteldate.Where(x => x.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idlistino && x.DataInizio <= giorno).OrderByDescending(o => o.DataInizio).FirstOrDefault();
                if (ctrHotelDate != null)
                {
                    int ctrHotelStagioni = ctrHotelDate.IdCtrHotelStagioni;
                    // Prices are matched by season and room type only; the price list is fixed
                    // through the season chosen above.
                    foreach (var ctrHotelPrezzi in context.ctrhotelprezzi.Where(x => x.ctrhoteltipologie.IdCtrHotelStagioni == ctrHotelStagioni && x.ctrhoteltipologie.IdTipologieRisorse == idtipologia))
                    {
                        Ctrhotelprezzi newprezzo = new Ctrhotelprezzi();
                        GestioneDB.CopiaProprieta(ctrHotelPrezzi, newprezzo);
                        listaprezzi.Add(newprezzo);
                    }
                }
            }

            return listaprezzi;
        }

    }
}

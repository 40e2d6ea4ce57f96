/*
 * Reads and writes booking data for the channel manager. Each method opens its own
 * LibreriaDBContext, so no tracked entities are shared between calls. Lookup helpers match
 * resources, properties and agencies to local records, and GetUltimoscarico and SetUltimoscarico
 * keep the last download time as text in tabellaparametri. SalvaPrenotazioneHermes turns an
 * incoming Hermes reservation into a guest, an optional agency, a booking header, a detail row,
 * room-type lines and grouped charges. It saves them with one Salvadati call and then writes
 * history. CancellaPrenotazioneHermes marks a confirmed booking as cancelled, and both Hermes
 * methods set the caller's ref flag only when Salvadati reports success.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneAnagrafiche;
using Libreria.GestioneTabelle;
using Libreria.Model;
using ChannelManager.Model;
using ChannelManager.Model.Fidelio;
using ChannelManager.Model.RateTiger;
using ChannelManager.Model.Smoobu;
using ChannelManager.Model.ExportSW;
using ChannelManager.Model.Hermes;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneOperazioni;
using ChannelManager.Generale;
using static ChannelManager.Model.Impostazioni.ImpostazioniModel;
using System.Web;
using System.Net.Http;
using System.Text;
using Stripe;
using static Libreria.FunzioniDate;
using ChannelManager.Model.Hotelcube;
using Welletra.EGP;
using System.Net.Http.Json;
using MetodoPagamento = ChannelManager.Model.Hermes.MetodoPagamento;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Finds the resource type linked to the given resource by joining tipologierisorse to
        /// risorse on IdTipologieRisorse. It then copies the entity's properties into a new model
        /// object, so the caller gets a plain object rather than an entity of the disposed context.
        /// When no resource matches, FirstOrDefault yields null and that null is what is handed to
        /// CopiaProprieta.
        /// </summary>
        internal Tipologierisorse LeggiTipologiaRisorsa(int idrisorsa)
        {
            using LibreriaDBContext context = new();
            tipologierisorse tipologia =  (from tipologierisorse in context.tipologierisorse
                                           join risorse in context.risorse on tipologierisorse.Id equals risorse.IdTipologieRisorse
                                           where risorse.Id == idrisorsa
                                           select tipologierisorse).FirstOrDefault();

            Tipologierisorse rettipologia = new();
            GestioneDB.CopiaProprieta(tipologia, rettipologia);
            return rettipologia;
        }

        /// <summary>
        /// Projects every property record to an Id/description pair; the Select is translated to
        /// SQL, so only those two columns are read.
        /// </summary>
        internal List<Tabelle> getIdStruttureRicettive()
        {
            using LibreriaDBContext context = new();
            return context.strutturericettive.Select(strutturericettive => new Tabelle() { Id = strutturericettive.Id, Descrizione = strutturericettive.Descrizione }).ToList();
        }

        /// <summary>
        /// Returns true when no history row exists for the booking with this channel-manager id at
        /// exactly this modification time. An identical timestamp therefore counts as already
        /// stored, and any other time counts as a new change.
        /// </summary>
        internal bool swNuovaModifica(string resid, DateTime datamodifica)
        {
            using LibreriaDBContext context = new();
            return (from datistorico in context.storicoprenotazioni
                    join prenotazioni in context.prenotazioni on datistorico.IdPrentotazione equals prenotazioni.Id
                    where prenotazioni.IdChannelManager == resid && datistorico.DataModifica == datamodifica
                    select datistorico).FirstOrDefault() == null;
        }


        /// <summary>
        /// Tries the company first as a numeric IdChannelManager, then as a CodiceChannelManager
        /// text code if parsing fails or nothing matches. For example, "12" is looked up as id 12
        /// and, failing that, as code "12". A commission is returned only when swCommissioneChannel
        /// is true; otherwise, or for an unknown company, the result is null.
        /// </summary>
        internal decimal? GetCommissione(string companyName)
        {
            using LibreriaDBContext context = new();
            clifor? cliente = null;
            int idchannel = 0;
            if (int.TryParse(companyName, out idchannel))
                cliente = context.clifor.FirstOrDefault(x => x.IdChannelManager == idchannel);
            if (cliente == null)
                cliente = context.clifor.FirstOrDefault(x => x.CodiceChannelManager == companyName);
            if (cliente != null)
                return cliente.swCommissioneChannel == true ? cliente.htlCommissione : null;
            return null;
        }

        /// <summary>
        /// Reads the last download time from the CHANNEL/LASTDLD parameter row. On first use the
        /// row is created with the current time and saved, so the first call returns now rather
        /// than an earlier date.
        /// </summary>
        public DateTime GetUltimoscarico()
        {

            DateTime data = DateTime.Now;
            using LibreriaDBContext context = new();
            var record = context.tabellaparametri.FirstOrDefault(x => x.TipoTabella == "CHANNEL" && x.Codice == "LASTDLD");
            if (record == null)
            {
                record = new();
                record.TipoTabella = "CHANNEL";
                record.Codice = "LASTDLD";
                record.Valori = data.ToString("dd/MM/yyyy HH:mm:ss");
                context.tabellaparametri.Add(record);
                context.SaveChanges();
            }
            else
            {
                // The stored text is written by this class with the dd/MM/yyyy HH:mm:ss pattern
                // and is read back here with DateTime.Parse.
                data = DateTime.Parse(record.Valori);
            }
            return data;
        }

        /// <summary>
        /// Inserts or updates the same CHANNEL/LASTDLD row. The value is stored only to the second,
        /// so GetUltimoscarico returns the time with fractional seconds dropped.
        /// </summary>
        public void SetUltimoscarico(DateTime ultimoscarico)
        {
            using LibreriaDBContext context = new();
            var record = context.tabellaparametri.FirstOrDefault(x => x.TipoTabella == "CHANNEL" && x.Codice == "LASTDLD");
            if (record == null)
            {
                record = new();
                record.TipoTabella = "CHANNEL";
                record.Codice = "LASTDLD";
                context.tabellaparametri.Add(record);
            }
            record.Valori = ultimoscarico.ToString("dd/MM/yyyy HH:mm:ss");
            context.SaveChanges();
        }

        /// <summary>
        /// Builds and saves a new booking from a Hermes reservation and returns a text log of what
        /// was created; an empty string means the reservation was skipped. swmappaprima stays true
        /// unless creating a room type throws, and it is passed to SalvaStorico after the save.
        /// </summary>
        internal string SalvaPrenotazioneHermes(Reservation reservation, ref bool swnuoveoperazioni)
        {
            StringBuilder sb = new();
            bool swmappaprima = true;

            using LibreriaDBContext context = new();

            var checkid = reservation.hermescode.ToString();
            // A booking already in state CO or CK with this Hermes code stops processing.
            // Re-sending a reservation therefore adds nothing, while a cancelled (CA) booking does
            // not block a new insert.
            var prg = context.prenotazioni.FirstOrDefault(x => x.IdChannelManager == checkid && (x.Stato == "CO" || x.Stato == "CK"));
            if (prg != null)
            {
                return string.Empty;
            }
            // An existing guest is reused when RagionprineVane equals the guest's name and the
            // email matches; otherwise a new guest record is built and added.
            var anagrafica = context.anagrafica.FirstOrDefault(x => x.RagionprineVane == reservation.guest.name && x.IndirizzoEmail == reservation.guest.email);
            if (anagrafica == null)
            {
                anagrafica = new();
                // Surname and name are cut to 24 characters, so a 30-letter surname keeps only its
                // first 24 letters.
                anagrafica.Cognome = reservation.guest.surname.Length > 24 ? reservation.guest.surname[..24] : reservation.guest.surname;
                anagrafica.Nome = reservation.guest.name.Length > 24 ? reservation.guest.name[..24] : reservation.guest.name;
                anagrafica.RagionprineVane = anagrafica.Cognome + " " + anagrafica.Nome;
                anagrafica.NumeroTelefono1 = reservation.guest.phone.Replace(" ", "");
                anagrafica.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.guest.address, 35).Trim();
                anagrafica.LocalitaLegale = FunzioniStringhe.PadRight(reservation.guest.city, 35).Trim();
                anagrafica.IndirizzoEmail = reservation.guest.email;
                anagrafica.TipoSoggetto = "09";
                if (!string.IsNullOrEmpty(reservation.guest.ccholder))
                {
                    anagrafica.CCIntestatario = reservation.guest.ccholder;
                    anagrafica.CCNumero = reservation.guest.ccnumber;
                    // The expiry is split into a month from its first two characters and a year
                    // from the rest, so "0927" gives month 9 and year 27. A shorter or non-numeric
                    // value makes byte.Parse throw.
                    anagrafica.CCScadenzaMese = byte.Parse(reservation.guest.ccexpiry[..2]);
                    anagrafica.CCScadenzaAnno = byte.Parse(reservation.guest.ccexpiry.Substring(2));
                }
                context.anagrafica.Add(anagrafica);
            }
            clifor? agenzia = null;
            if (reservation.company != null)
            {
                // The company code is rewritten before the agency lookup. 1448 becomes 1249, and 9
                // becomes 9000 unless an annotation contains the collect-payment text, in which
                // case it stays 9.
                if (reservation.company.companycode == 1448) reservation.company.companycode = 1249;
                if (reservation.company.companycode == 9)
                {
                    reservation.company.companycode = 9000;
                    foreach (string annotation in reservation.annotations)
                    {
                        if (annotation.Contains("Collect Payment From Guest"))
                        {
                            reservation.company.companycode = 9;
                            break;
                        }
                    }
                }
                // For code 7 the annotations are scanned in order. A Smart Flex note ends the scan
                // and keeps 7, while a virtual-card note met before any Smart Flex note changes
                // the code to 7000.
                if (reservation.company.companycode == 7)
                {
                    foreach (string annotation in reservation.annotations)
                    {
                        if (annotation.Contains("Smart Flex"))
                        {
                            break;
                        }
                        if (annotation.Contains("Booking.com Virtual credit card") || annotation.Contains("carta di credito virtuale"))
                        {
                            reservation.company.companycode = 7000;
                            break;
                        }
                    }
                }
                // The licence-specific overrides run after the rules above. Under licence 759,
                // every code other than 9 therefore ends as 1, including the 9000 and 7000
                // produced above.
                if (InfoGlobali.LicenzaUso == "1087")
                {
                    var guestidhermes = !string.IsNullOrEmpty(reservation.sourcecode) ? reservation.sourcecode : reservation.hermescode;
                    if (guestidhermes.StartsWith("78634")) reservation.company.companycode = 4;
                }
                if (InfoGlobali.LicenzaUso == "759" && reservation.company.companycode != 9)
                    reservation.company.companycode = 1;
                // An unknown company gets a new registry entry and a clifor row whose Codice and
                // IdChannelManager both equal the code, so later reservations with that code find
                // this agency.
                agenzia = context.clifor.FirstOrDefault(x => x.IdChannelManager == reservation.company.companycode);
                if (agenzia == null)
                {
                    var anagrafica_agenzia = new Libreria.DataContext.anagrafica();
                    anagrafica_agenzia.RagionprineVane = reservation.company.name;
                    anagrafica_agenzia.TipoSoggetto = "10";
                    context.anagrafica.Add(anagrafica_agenzia);

                    agenzia = new();
                    agenzia.anagrafica = anagrafica_agenzia;
                    agenzia.IdChannelManager = reservation.company.companycode;
                    agenzia.htlTipoCliente = 12971;
                    agenzia.Codice = reservation.company.companycode;
                    context.clifor.Add(agenzia);
                    sb.AppendLine("Creata agenzia " + reservation.company.companycode.ToString());
                }
            }

            // The header takes its Progressivo from AssegnaProgressivo before saving. The voucher
            // is the Hermes source code when one is present, and the Hermes code itself otherwise.
            prenotazioni prenotazione = new();
            prenotazione.Progressivo = AssegnaProgressivo();
            prenotazione.DataPrenotazione = reservation.lastmodifydate;
            prenotazione.Descrizione = anagrafica.Nome + " " + anagrafica.Cognome;
            prenotazione.IdChannelManager = reservation.hermescode;
            prenotazione.Voucher = !string.IsNullOrEmpty(reservation.sourcecode) ? reservation.sourcecode : reservation.hermescode;
            prenotazione.Stato = "CO";
            prenotazione.anagrafica = anagrafica;
            prenotazione.DataInizio = reservation.arrival;
            prenotazione.DataFine = reservation.departure;
            prenotazione.IdStrutturaRicettiva = reservation.IdStruttura;

            var annotazioni = new StringBuilder();
            foreach (var annotation in reservation.annotations)
            {
                annotazioni.AppendLine(annotation);
            }
            #region Agenzia

            prenotazione.clifor = agenzia;
            if (agenzia != null)
            {
                // Agency defaults are copied only when they are set, and a zero commission is
                // treated the same as no commission.
                if ((agenzia.htlCommissione ?? 0) != 0) prenotazione.Commissione = agenzia.htlCommissione;
                if (agenzia.htlIdCtrHotel != null) prenotazione.IdCtrHotel = agenzia.htlIdCtrHotel;
                if (agenzia.htlCanale != null) prenotazione.IdCanale = (int)agenzia.htlCanale;
                if (agenzia.htlMercato != null) prenotazione.IdMercato = (int)agenzia.htlMercato;
            }
            #endregion
            prenotazione.NoteGenerali = annotazioni.ToString();
            if (!string.IsNullOrEmpty(reservation.guest.ccholder))
            {
                prenotazione.CCIntestatario = reservation.guest.ccholder;
                prenotazione.CCNumero = reservation.guest.ccnumber;
                prenotazione.CCScadenzaMese = byte.Parse(reservation.guest.ccexpiry[..2]);
                prenotazione.CCScadenzaAnno = byte.Parse(reservation.guest.ccexpiry.Substring(2));
            }
            context.prenotazioni.Add(prenotazione);

            // A single detail row spans the whole stay, and every room-type line and charge
            // created below is attached to it.
            prenotazionidettaglio dettaglio = new prenotazionidettaglio();
            prenotazione.prenotazionidettaglio.Add(dettaglio);
            dettaglio.DataArrivo = reservation.arrival;
            dettaglio.DataPartenza = reservation.departure;

            #region Mappatura pensione
            // The board article is matched by IdChannelManager. With no match, or no meal plan at
            // all, the first article that has any channel-manager id is used instead. The
            // department is the first one with TipoProduzione 1.
            articoli? pensione = null;
            if (reservation.mealplan != null)
            {
                pensione = context.articoli.FirstOrDefault(x => x.IdChannelManager == reservation.mealplan);
                if (pensione == null)
                {
                    pensione = context.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                }
            }
            else
            {
                pensione = context.articoli.FirstOrDefault(x => x.IdChannelManager != null);
            }
            #endregion
            #region Mappatura reparto
            reparti? reparto = null;
            reparto = context.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
            #endregion
            foreach (var rstay in reservation.rooms)
            {
                #region Mappatura tipologia
                // Room types are matched by channel id first, then through LeggiTipologiaParametri
                // with the code zero-padded to ten digits, so 42 becomes "0000000042". A type
                // found that way is reloaded by Id from this context so that it is tracked here.
                // If both lookups fail, a new type of kind C is created.
                var tipologia = context.tipologierisorse.FirstOrDefault(x => x.IdChannelManager == rstay.code);
                if (tipologia == null)
                {
                    tipologia = LeggiTipologiaParametri(rstay.code.ToString("0000000000"));
                    if (tipologia != null) tipologia = context.tipologierisorse.FirstOrDefault(x => x.Id == tipologia.Id);
                }
                if (tipologia == null)
                {
                    try
                    {
                        tipologia = new();
                        tipologia.Codice = rstay.code.ToString();
                        tipologia.Descrizione = rstay.name;
                        tipologia.IdChannelManager = int.Parse(rstay.code.ToString());
                        tipologia.Tipo = "C";
                        context.Add(tipologia);
                        sb.AppendLine("Creata tipologia " + rstay.code.ToString());
                    }
                    catch (Exception)
                    {
                        // If creating the type throws, the error is logged and swmappaprima is
                        // cleared, so false is what reaches SalvaStorico.
                        tipologia = null;
                        sb.AppendLine("Errore durante la mappatura della tipologia " + rstay.code.ToString());
                        swmappaprima = false;
                    }
                }
                #endregion

                if (InfoGlobali.LicenzaUso == "90") dettaglio.Descrizione = rstay.name;
                // The detail description is taken from the room type of the current iteration,
                // padded to 30, so after the loop it reflects the last room processed.
                dettaglio.Descrizione = FunzioniStringhe.PadRight(tipologia.Descrizione, 30);

                prenotazionitipologie prestip = new();
                context.Add(prestip);
                prestip.prenotazionidettaglio = dettaglio;
                prestip.tipologierisorse = tipologia;
                prestip.Quantita = rstay.count;
                prestip.NumeroOspiti = rstay.occupancy;

                // Nightly rates are grouped into runs: a new charge starts whenever the amount
                // differs from the previous night's, and an equal amount only extends Fine.
                // Without a commission, 100, 100, 120 on three nights gives one charge of 100 for
                // the first two nights and one of 120 for the third.
                List<Addebititampone> addebititampone = new List<Addebititampone>();
                decimal? ultimoaddebito = null;
                Addebititampone? ultimoaddebitotmp = null;
                foreach (var rra in rstay.rates)
                {
                    var ctrhotel = context.ctrhotel.FirstOrDefault(x => x.IdChannelManager != rra.ratecode);
                    if (rra.amount != ultimoaddebito)
                    {
                        ultimoaddebitotmp = new();
                        ultimoaddebitotmp.Inizio = rra.date;
                        ultimoaddebitotmp.Quantita = 1;
                        if (agenzia?.htlCommissione != null && agenzia.swCommissioneChannel == true)
                        {
                            // With the channel commission enabled, the amount is reduced by that
                            // percentage, so 200 at 15 becomes 170. Otherwise, licence 1087 with
                            // company 12 keeps 80 percent of the amount, rounded to two decimals.
                            var commissione = (rra.amount * (decimal)agenzia.htlCommissione.Value) / 100;
                            rra.amount -= commissione;
                        }
                        else
                        {
                            if (InfoGlobali.LicenzaUso == "1087" && reservation.company?.companycode == 12) rra.amount = FunzioniNumeriche.Arrotonda(rra.amount * 0.80M, 2);
                        }
                        ultimoaddebitotmp.Importo = rra.amount;
                        ultimoaddebitotmp.Fine = rra.date;
                        addebititampone.Add(ultimoaddebitotmp);
                        ultimoaddebito = rra.amount;
                    }
                    else
                    {
                        ultimoaddebitotmp.Fine = rra.date;
                    }
                }
                foreach (var addebito in addebititampone)
                {
                    // DataFine is left null when the run ends on the night before departure, so
                    // that charge runs to the end of the stay. Addebito is A only for agencies
                    // with htlTipoRapporto 12975, and C otherwise.
                    prenotazioniaddebiti addti = new()
                    {
                        prenotazionidettaglio = dettaglio,

                        articoli = pensione,
                        reparti = reparto,
                        DataInizio = addebito.Inizio,
                        DataFine = addebito.Fine != dettaglio.DataPartenza.AddDays(-1) ? addebito.Fine : null,
                        Quantita = addebito.Quantita,
                        Valore = addebito.Importo,
                        Addebito = agenzia?.htlTipoRapporto == 12975 ? "A" : "C",
                        Periodicita = pensione.htlPeriodicita,
                        TipoAddebito = "C"
                    };
                    context.Add(addti);
                }
            }


            // History is written and the caller's flag is set only when the save succeeds; on
            // failure the returned log has no insertion line.
            if (GestioneDB.Salvadati(context))
            {
                swnuoveoperazioni = true;
                sb.AppendLine("Inserita prenotazione progressivo " + prenotazione.Progressivo.ToString() + " " + prenotazione.Descrizione);
                SalvaStorico(prenotazione, swmappaprima, null, reservation.lastmodifydatefull);
            }
            return sb.ToString();
        }

        /// <summary>
        /// Cancels only a booking in state CO with this Hermes code, by setting its state to CA. A
        /// missing or already changed booking returns an empty message and leaves the flag
        /// untouched. After a successful save, history is written with the text CANCELLAZIONEERMES.
        /// </summary>
        internal string CancellaPrenotazioneHermes(string hermescode, ref bool swnuoveoperazioni)
        {
            string messaggio = string.Empty;
            using LibreriaDBContext context = new();

            var prg = context.prenotazioni.FirstOrDefault(x => x.IdChannelManager == hermescode && x.Stato == "CO");
            if (prg != null)
            {
                prg.Stato = "CA";
                if (GestioneDB.Salvadati(context))
                {
                    swnuoveoperazioni = true;
                    messaggio = "Cancellata prenotazione progressivo " + prg.Progressivo.ToString() + " " + prg.Descrizione + Environment.NewLine;
                    SalvaStorico(prg.Id, true, "CANCELLAZIONEERMES");
                }
                else
                    messaggio = "Errore durante la cancellazione della prenotazione progressivo " + prg.Progressivo.ToString() + " " + prg.Descrizione;
            }
            return messaggio;
        }
    }
}

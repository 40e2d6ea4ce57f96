/*
 * Builds and sends a booking's voucher request to the URW service, reads a structure's PO alias
 * and secret key, cancels bookings while keeping a history entry, and loads lookup lists for the
 * UI. Every method opens its own LibreriaDBContext and disposes it before returning, so the
 * methods share no state and can be called in any order. The voucher path either queues the
 * request as a row in interfacciamenti or writes request and response JSON files to a shared
 * folder around a synchronous call to Sender.URWSendRequest. The lookup methods copy entity rows
 * into Model objects, through GestioneDB.CopiaProprieta or field by field, and return
 * ObservableCollections, three of them sorted by Descrizione.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel;
using LibreriaStampe;
using LibreriaWS;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Builds a one-element CreateVoucherURW list from the booking and its customer record,
        /// then either stores it for later dispatch or sends it at once. It does nothing unless the
        /// booking is confirmed and carries a voucher code.
        /// </summary>
        public void CreateVoucherURW(Model.Prenotazioni itemdarec)
        {
            if (itemdarec.Stato != "CO") // 23/08/23 quando confermo la prenotazione
                return;

            CreateVoucherURW Praticadacreare = new CreateVoucherURW();

            Praticadacreare.Voucher = itemdarec.Voucher;
            // A booking without a voucher code produces no request, no queue row and no files.
            if (string.IsNullOrEmpty(Praticadacreare.Voucher))
                return;
            // IdURW from the ObviTix configuration is also the first argument of the send call and
            // the prefix of the queued request, so all three stay consistent.
            Praticadacreare.IdStruttura = VarieHotel.GetObviTix().IdURW;
            // A missing customer is replaced with an empty Anagrafica on the caller's booking
            // object itself, so the reads of Nome, Cognome and the email below cannot throw.
            if (itemdarec.AnagraficaCliente == null)
                itemdarec.AnagraficaCliente = new Anagrafica();
            Praticadacreare.Nome = itemdarec.AnagraficaCliente.Nome;
            // A null name becomes an empty string, so the JSON carries "" rather than null.
            if (string.IsNullOrEmpty(Praticadacreare.Nome))
                Praticadacreare.Nome = string.Empty;
            Praticadacreare.Cognome = itemdarec.AnagraficaCliente.Cognome;
            // Without a surname the booking's Descrizione goes out as Cognome, so the request
            // still carries a recognisable label.
            if (string.IsNullOrEmpty(Praticadacreare.Cognome))
                Praticadacreare.Cognome = itemdarec.Descrizione;

            Praticadacreare.Email = itemdarec.AnagraficaCliente.IndirizzoEmail;
            // An empty email is replaced by a fixed fallback address, so the field is never blank
            // in the request.
            if (string.IsNullOrEmpty(Praticadacreare.Email))
                Praticadacreare.Email = "voucher@youwelcome.app";

            int? idcomp = default;
            if (itemdarec.AnagraficaCliente != null)
                idcomp = getidcomponenteurw(itemdarec.Id, itemdarec.AnagraficaCliente.Id);

            // IdPms carries the booking's Progressivo as text, not its database Id.
            Praticadacreare.IdPms = itemdarec.Progressivo.ToString();
            if (itemdarec.AnagraficaCliente != null)
                Praticadacreare.Sesso = itemdarec.AnagraficaCliente.Sesso;
            if (itemdarec.AnagraficaCliente != null && itemdarec.AnagraficaCliente.DataNascita != null)
                Praticadacreare.DataDiNascita = itemdarec.AnagraficaCliente.DataNascita;
            else
                Praticadacreare.DataDiNascita = null;
            // The payload is serialized as a JSON array even though it holds a single voucher.
            List<CreateVoucherURW> pratiche = new List<CreateVoucherURW>
            {
                Praticadacreare
            };
            string json = JsonConvert.SerializeObject(pratiche);
            // For one licence code nothing is sent here. The request is saved in interfacciamenti
            // with Tipo 4, and requestjson joins IdURW, the operation name and the JSON with '|'.
            // For example, IdURW 12 gives "12|CreateVoucher|[{...}]".
            if (InfoGlobali.LicenzaUso == "463")
            {
                using (LibreriaDBContext dbContext = new LibreriaDBContext())
                {
                    interfacciamenti daaggiungere = new interfacciamenti();
                    daaggiungere.Data = DateTime.Now;
                    daaggiungere.requestjson = VarieHotel.GetObviTix().IdURW + "|CreateVoucher|" + json;
                    daaggiungere.Tipo = 4;
                    dbContext.interfacciamenti.Add(daaggiungere);
                    GestioneDB.Salvadati(dbContext);
                }
            }
            else
            {
                // The UNC path is built from the configured server and share names. The folder is
                // created when missing so that the StreamWriters below can open their files.
                string path = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa +
                              "\\Telematici\\URW\\";
                if (!Directory.Exists(path)) Directory.CreateDirectory(path);
                try
                {
                    // The request JSON is saved under a timestamped name before sending, so there
                    // is a copy of what was transmitted. The request and response files are
                    // stamped separately and their times can differ.
                    using (StreamWriter sw =
                           new StreamWriter(path + "createvoucher" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json"))
                    {
                        sw.Write(json);
                        sw.Flush();
                        sw.Close();
                    }

                    // Task.Run followed by .Result blocks the calling thread until URWSendRequest
                    // finishes, so the method stays synchronous for its callers. The returned
                    // string is the raw response text.
                    var chiave = Task.Run(async () => await Sender.URWSendRequest(
                                         VarieHotel.GetObviTix().IdURW,
                                         "CreateVoucher", json))
                                     .Result;
                    // The raw response is saved the same way, with the respcreatevoucher prefix.
                    using (
                        StreamWriter sw =
                        new StreamWriter(path + "respcreatevoucher" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json"))
                    {
                        sw.Write(chiave);
                        sw.Flush();
                        sw.Close();
                    }

                    dynamic esito = JsonConvert.DeserializeObject(chiave); //Risultato api

                    // If deserializing gives null, the raw text is shown and no result check
                    // follows.
                    if (esito == null)
                    {
                        MessageBox.Show("Impossibile deserializzare " + chiave);
                        return;
                    }

                    // Only an esito value of "NOK" is reported, together with the errori field.
                    // Any other value is treated as success and shows no message.
                    if (esito.esito == "NOK")
                    {
                        MessageBox.Show("Errore URW: " + esito.errori);
                    }
                }
                catch (Exception ex)
                {
                }
            }
        }

        /// <summary>
        /// Restituisce la Poalias del 
        /// Profilo PO selezionato
        /// </summary>
        /// <param name="idStrutturaRicettiva"></param>
        /// <param name="chiavesegreta"> output, chiave da inviare in coda come parametro </param>
        /// <returns>Poalias americano</returns>
        internal string? getpoalias(int? idStrutturaRicettiva, out string chiavesegreta)
        {
            // The out parameter is set first because it must be assigned on every path, including
            // the not-found return.
            chiavesegreta = null;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only the two needed columns are projected. FirstOrDefault yields null when no
                // structure has that Id.
                var itemCache = ctx.strutturericettive.Where(strutturericettive => strutturericettive.Id == idStrutturaRicettiva)
                 .Select(strutturericettive => new { alias = strutturericettive.POAlias, chiavesegreta = strutturericettive.POChiaveSegreta }).FirstOrDefault();
                if (itemCache == null)
                    return null;
                chiavesegreta = itemCache.chiavesegreta;
                return itemCache.alias;
            }
        }

        /// <summary>
        /// Cancels the booking without deleting it. The row keeps existing with Stato "CA", and
        /// only the cancellation type and reason are copied from the argument.
        /// </summary>
        public bool Cancella(Model.Prenotazioni itemdacanc)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var someOb = dbContext.prenotazioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (someOb != null)
                {
                    someOb.Stato = "CA";
                    someOb.TipoMotivoCancellazione = itemdacanc.TipoMotivoCancellazione;
                    someOb.MotivoCancellazione = itemdacanc.MotivoCancellazione;
                }

                // When the first save reports a change, a history row is added and saved in a
                // second call. The return value reflects the first save only.
                var chge = GestioneDB.Salvadati(dbContext);
                if (chge)
                {
                    var prenot = new storicoprenotazioni();
                    prenot.DataModifica = DateTime.Now;
                    prenot.Utente = InfoGlobali.CodiceUtente;
                    prenot.Annotazioni = "PRENOTAZIONE CANCELLATA";
                    prenot.IdPrentotazione = someOb.Id;
                    dbContext.storicoprenotazioni.Add(prenot);
                    GestioneDB.Salvadati(dbContext);
                }

                return chge;
            }
        }

        /// <summary>
        /// Joins clifor with anagrafica and keeps only rows whose htlTipoCliente is set. The result
        /// keeps query order and is not sorted.
        /// </summary>
        internal ObservableCollection<Clifor> GetClifor()
        {
            ObservableCollection<Model.Clifor> Cl = new ObservableCollection<Model.Clifor>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var re = (from Tclifor in dbContext.clifor
                          join Tanagr in dbContext.anagrafica on Tclifor.IdAnagrafica equals Tanagr.Id
                          where Tclifor.htlTipoCliente != null
                          select new
                          {
                              clifor = Tclifor,
                              ragsoc = Tanagr.RagionprineVane,
                              descrizint = Tanagr.DescrizioneInterna
                          });

                foreach (var Tclifor in re)
                {
                    var item = new Model.Clifor();
                    GestioneDB.CopiaProprieta(Tclifor.clifor, item);
                    item.RagionprineVane = Tclifor.ragsoc;
                    item.DescrizioneInterna = Tclifor.descrizint;
                    // An empty internal description falls back to the business name, so every
                    // entry has display text.
                    if (string.IsNullOrEmpty(item.DescrizioneInterna))
                        item.DescrizioneInterna = item.RagionprineVane;
                    Cl.Add(item);
                }

                return Cl;
            }
        }

        /// <summary>
        /// Loads the channels of the given Tipo, copying each entity into a new Model.Canali.
        /// </summary>
        internal ObservableCollection<Model.Canali> GetCanali(string tipo)
        {
            ObservableCollection<Model.Canali> Cl = new ObservableCollection<Model.Canali>();
            // An empty entry is added first so the user can select "no channel". Because bridator
            // Descrizione is empty, it normally sorts to the top.
            Cl.Add(new Model.Canali());
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                foreach (var Tclifor in dbContext.canali.Where(x => x.Tipo == tipo))
                {
                    var item = new Model.Canali();
                    GestioneDB.CopiaProprieta(Tclifor, item);
                    Cl.Add(item);
                }

                // OrderBy is stable, so channels with the same Descrizione keep the order in which
                // the database returned them.
                return new ObservableCollection<Model.Canali>(Cl.OrderBy(o => o.Descrizione));
            }
        }

        /// <summary>
        /// Rows must match both the module number and the type. Only Id and Descrizione are copied,
        /// and the other fields keep their defaults.
        /// </summary>
        internal ObservableCollection<Annotazioni> GetAnnotazioni(int modulo, string tipo)
        {
            ObservableCollection<Model.Annotazioni> Cl = new ObservableCollection<Model.Annotazioni>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                foreach (var Tclifor in dbContext.annotazioni.Where(x => x.Modulo == modulo && x.Tipo == tipo))
                {
                    var item = new Model.Annotazioni();
                    item.Id = Tclifor.Id;
                    item.Descrizione = Tclifor.Descrizione;
                    Cl.Add(item);
                }

                return new ObservableCollection<Model.Annotazioni>(Cl.OrderBy(o => o.Descrizione));
            }
        }

        /// <summary>
        /// Housekeeping table rows with Tipo "N" are loaded as Annotazioni, with Sigla copied as
        /// well, and returned sorted by Descrizione.
        /// </summary>
        internal ObservableCollection<Annotazioni> GetNoteGovernante()
        {
            ObservableCollection<Model.Annotazioni> Cl = new ObservableCollection<Model.Annotazioni>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                foreach (var Tclifor in dbContext.housekeepingtabelle.Where(x => x.Tipo == "N"))
                {
                    var item = new Model.Annotazioni();
                    item.Id = Tclifor.Id;
                    item.Descrizione = Tclifor.Descrizione;
                    item.Sigla = Tclifor.Sigla;
                    Cl.Add(item);
                }

                return new ObservableCollection<Model.Annotazioni>(Cl.OrderBy(o => o.Descrizione));
            }
        }
    }
}

/*
 * Loads, filters, expands and saves memo records (appointments, communications and emails) through
 * short-lived LibreriaDBContext instances, mapping database entities onto Memorandum.Model types
 * with GestioneDB.CopiaProprieta. CaricaDati does most of the work. A LINQ query narrows the
 * candidates on the database side. An in-memory pass then applies visibility by recipient type,
 * direction, sender, subject text, origin and type checkboxes. Finally, each dated memo is
 * expanded into one row per day of its recurrence that falls inside the filter range. Read marks
 * (memorandumletture) are keyed by memo, technician and day, and the save methods share one
 * pattern: find by Id, create when absent, copy properties, Add while Id is zero, save, then write
 * the generated Id back to the caller's object.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneErrore;
using Libreria.GestioneTabelle;
using Memorandum.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace Memorandum.DataAccess
{
    /// <summary>
    /// Keeps no per-call state apart from the search-type table loaded in the constructor. Every
    /// other method opens and disposes its own context, so entities never outlive a single call.
    /// </summary>
    public class MemorandumProvider
    {
        /// <summary>
        /// Converted when the provider is constructed, so a value that Convert.ToInt32 cannot
        /// convert makes the constructor throw.
        /// </summary>
        int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);
        /// <summary>
        /// Filled once per provider instance in the constructor and then handed out by reference.
        /// </summary>
        ObservableCollection<Tabelle> listatipiricerca = new ObservableCollection<Tabelle>();

        public MemorandumProvider()
        {
            // Reads table 14 from GestoreTabelle, ordered by Codice and with ValoreNullo.Si passed
            // through as given.
            listatipiricerca=GestoreTabelle.GetTabelle(14, OrdineTabelle.Codice, ValoreNullo.Si);
        }

        /// <summary>
        /// Returns the same collection object on every call. Selezionato flags that a caller
        /// changes therefore remain visible to later callers of the same provider.
        /// </summary>
        internal ObservableCollection<Tabelle> GetTipiRicerca()
        {
            return listatipiricerca;
        }

        /// <summary>
        /// Lists technicians still in use, meaning DataFineUtilizzo is null or not earlier than
        /// today. A technician whose end date is today is still included, because the comparison
        /// uses DateTime.Now.Date.
        /// </summary>
        internal ObservableCollection<Tecnici> GetListaTecnici()
        {
            ObservableCollection<Tecnici> lista = new ObservableCollection<Tecnici>();
            Tecnici t = new Tecnici();
            using (var context = new LibreriaDBContext())
            {
                // Include("anagrafica") loads the personal record in the same query, so
                // item.anagrafica can be read inside the loop below.
                var listaTecnici = context.tecnici.Include("anagrafica").Where(x => x.DataFineUtilizzo == null || x.DataFineUtilizzo >= DateTime.Now.Date);
                foreach (var item in listaTecnici)
                {
                    t = new Tecnici();
                    t.Id = item.Id;
                    // The display text of each technician is the RagionprineVane of its
                    // anagrafica; Id and IdAnagrafica are kept so callers can filter and look up
                    // by either.
                    t.Descrizione = item.anagrafica.RagionprineVane;
                    t.IdAnagrafica = item.IdAnagrafica;
                    lista.Add(t);
                }
            }
            return lista;
        }

        /// <summary>
        /// A null DirezioneFiltro matches none of the codes "P", "U" or "E" and behaves like "T"
        /// (no direction filter). A null mittenteFiltro, an empty oggettoFiltro or a null
        /// listaProvenienze each switch their filter off. listaTipi must contain every Tipo code
        /// stored in the memos.
        /// </summary>
        internal ObservableCollection<Model.Memorandum> CaricaDati(int idTecnico, DateTime dataInizioFiltro, DateTime dataFineFiltro, ObservableCollection<Tabelle> listaTipi, string DirezioneFiltro,bool swIncludiLetti,Tecnici? mittenteFiltro, string? oggettoFiltro, ObservableCollection<Tabelle>? listaProvenienze)
        {
            ObservableCollection<Model.Memorandum> lista = new ObservableCollection<Model.Memorandum>();
            using (var context = new LibreriaDBContext())
            {
                // Needed for tecnico.Tipo in the category recipient check. First throws when
                // idTecnico does not exist, so the caller must pass a real technician id.
                var tecnico = context.tecnici.First(x => x.Id == idTecnico);

                // Five alternatives. (1) Dated memos whose span Data..DataFine, or just Data when
                // DataFine is null, overlaps the filter range. (2) Memos registered by this
                // technician within the range. (3) Undated memos from other technicians not yet
                // read by this one. (4) The same memos already read, only when swIncludiLetti is
                // true. (5) Memos without a sender registered in range, unread or with
                // swIncludiLetti. Example: filter 1–7 March and a memo dated 20 Feb–10 Mar is kept
                // by (1).
                var listaMemo = from Tmemo in context.memorandum
                                where (Tmemo.Data != null && Tmemo.Data <= dataFineFiltro && ((Tmemo.DataFine == null && Tmemo.Data >= dataInizioFiltro) || (Tmemo.DataFine != null && Tmemo.DataFine >= dataInizioFiltro)))
                                   || (Tmemo.IdTecnico == idTecnico && Tmemo.DataOraRegistrazione.Date >= dataInizioFiltro && Tmemo.DataOraRegistrazione.Date <= dataFineFiltro)
                                   || (Tmemo.IdTecnico != null && Tmemo.IdTecnico != idTecnico && Tmemo.Data == null && Tmemo.memorandumletture.Count(x => x.IdTecnico == idTecnico) == 0)
                                   || (Tmemo.IdTecnico != null && Tmemo.IdTecnico != idTecnico && Tmemo.Data == null && Tmemo.memorandumletture.Count(x => x.IdTecnico == idTecnico) != 0 && swIncludiLetti == true)
                                   || (Tmemo.IdTecnico == null && Tmemo.DataOraRegistrazione.Date >= dataInizioFiltro && Tmemo.DataOraRegistrazione.Date <= dataFineFiltro && (Tmemo.memorandumletture.Count(x => x.IdTecnico == idTecnico) == 0 || swIncludiLetti == true))
                                select new
                                {
                                    // The projection brings the sender's name, recipients and read
                                    // marks along, so the in-memory checks and row building below
                                    // use no further queries per memo.
                                    memo = Tmemo,
                                    mittente = Tmemo.tecnici.anagrafica.RagionprineVane,
                                    Destinatari = Tmemo.memorandumdestinatari,
                                    Letture = Tmemo.memorandumletture
                                };
                foreach (var item in listaMemo)
                {
                    // Starts visible. Each later check can only clear the flag, except the sender
                    // override inside the recipient block.
                    bool sw = true;
                    // First throws InvalidOperationException when the memo's Tipo has no entry in
                    // listaTipi.
                    if (listaTipi.First(x => x.Codice == item.memo.Tipo).Selezionato==false) sw = false;
                    // Recipient types: "G" is visible to everyone, "P" only to bridator sender, "C" to
                    // technicians whose category is listed among the recipients, "T" to
                    // technicians listed by id.
                    if (item.memo.TipoDestinatari != "G")
                    {
                        if(item.memo.TipoDestinatari=="P" && item.memo.IdTecnico != idTecnico) sw = false;
                        else if(item.memo.TipoDestinatari == "C" && item.Destinatari.FirstOrDefault(x=>x.IdDestinatario==tecnico.Tipo)==null) sw = false;
                        else if (item.memo.TipoDestinatari == "T" && item.Destinatari.FirstOrDefault(x => x.IdDestinatario == idTecnico) == null) sw = false;
                        // The sender always passes the recipient rules for their own memo. This
                        // can also restore a flag cleared by the type check above, which is why
                        // the type check is repeated further down.
                        if(item.memo.IdTecnico == idTecnico) sw = true;
                    }
                    // "E" keeps only memos sent by other technicians. "P" keeps only this
                    // technician's memos whose TipoDestinatari is "P". "U" keeps only this
                    // technician's memos with any other recipient type. These are the same codes
                    // written into Direzione for each row.
                    if(sw==true && DirezioneFiltro!="T")
                    {
                        // This first branch drops other technicians' memos for both "P" and "U".
                        // The later "P" and "U" branches are reached only for the technician's own
                        // memos, and split them by TipoDestinatari.
                        if ((DirezioneFiltro == "P" || DirezioneFiltro == "U") && item.memo.IdTecnico != idTecnico) sw = false;
                        else if (DirezioneFiltro == "E" && item.memo.IdTecnico == idTecnico) sw = false;
                        else if (DirezioneFiltro == "P" && (item.memo.IdTecnico != idTecnico || item.memo.TipoDestinatari != "P")) sw = false;
                        else if (DirezioneFiltro == "U" && (item.memo.IdTecnico != idTecnico || item.memo.TipoDestinatari == "P")) sw = false;
                    }
                    // A selected sender with Id 0 keeps only memos with no sender (IdTecnico
                    // null). Any other Id keeps only memos whose IdTecnico equals it.
                    if(mittenteFiltro!=null)
                    {
                        if (mittenteFiltro.Id == 0 && item.memo.IdTecnico != null) sw = false;
                        else if (mittenteFiltro.Id != 0 && mittenteFiltro.Id != item.memo.IdTecnico) sw = false;
                    }
                    if (!string.IsNullOrEmpty(oggettoFiltro))
                    {
                        // Case-insensitive substring match, done by lower-casing both texts. When
                        // a filter text is given, memos with a null or empty Oggetto are dropped.
                        if (string.IsNullOrEmpty(item.memo.Oggetto) || !item.memo.Oggetto.ToLower().Contains(oggettoFiltro.ToLower())) sw = false;
                    }
                    // Memos with no Provenienza are governed by the first entry of the list, so
                    // that entry stands for "no origin" and the list must not be empty. Other
                    // memos look up their code with First, which throws when the code is absent.
                    if (listaProvenienze!=null)
                    {
                        if (string.IsNullOrEmpty(item.memo.Provenienza))
                        {
                            if (!listaProvenienze[0].Selezionato) sw = false;
                        }
                        else
                        {
                            if (listaProvenienze.First(x => x.Codice == item.memo.Provenienza).Selezionato==false) sw = false;
                        }
                    }

                    // Applied again after every other check, so the sender override above cannot
                    // let a memo of an unticked type through.
                    if (listaTipi.First(x => x.Codice == item.memo.Tipo).Selezionato==false) sw = false;
                    if (sw == true)
                    {
                        // Dated memos (Data set, as judged by FunzioniNumeriche.IsNullOrZero) are
                        // expanded day by day. Undated ones yield at most one row in the else
                        // branch.
                        if (!FunzioniNumeriche.IsNullOrZero(item.memo.Data))
                        {
                            DateTime d = item.memo.Data.Value;
                            DateTime dal = d;
                            // With no DataFine the span is the single day Data. A DataFine earlier
                            // than Data makes the loop below run zero times and the memo yields no
                            // rows.
                            DateTime al = d;
                            if (!FunzioniNumeriche.IsNullOrZero(item.memo.DataFine))
                            {
                                al = (DateTime)item.memo.DataFine;
                            }
                            // The loop walks the whole memo span, not just the filter range, so a
                            // long recurring memo costs one iteration per day of bridator span even
                            // when the filter shows one week.
                            for (DateTime giorno = dal; giorno <= al; giorno = giorno.AddDays(1))
                            {
                                bool sw1 = false;
                                // "G" matches swTutti or the ticked weekdays. "S" matches the
                                // weekday of Data. "M" matches the day of month of Data. "A"
                                // matches day and month of Data. Any other code, including null,
                                // matches every day of the span. Example: "M" from 31 Jan to 30
                                // Apr matches 31 Jan and 31 Mar only, because February and April
                                // have no 31st.
                                switch (item.memo.TipoRicorrenza)
                                {
                                    case "G":
                                        // Each break inside these ifs leaves the switch as soon as
                                        // one condition matches, so the remaining weekday checks
                                        // are skipped.
                                        if (item.memo.swTutti == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Monday && item.memo.swLunedi == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Tuesday && item.memo.swMartedi == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Wednesday && item.memo.swMercoledi == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Thursday && item.memo.swGiovedi == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Friday && item.memo.swVenerdi == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Saturday && item.memo.swSabato == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        if (giorno.DayOfWeek == DayOfWeek.Sunday && item.memo.swDomenica == true)
                                        {
                                            sw1 = true;
                                            break;
                                        }
                                        break;
                                    case "S":
                                        if (giorno.DayOfWeek == d.DayOfWeek)
                                        {
                                            sw1 = true;
                                        }
                                        break;
                                    case "M":
                                        if (giorno.Day == d.Day)
                                        {
                                            sw1 = true;
                                        }
                                        break;
                                    case "A":
                                        // A Data of 29 February matches only in leap years, since
                                        // other years have no such day.
                                        if (giorno.Day == d.Day && giorno.Month == d.Month)
                                        {
                                            sw1 = true;
                                        }
                                        break;
                                    default:
                                        sw1 = true;
                                        break;
                                }
                                // Holidays are removed only for the "G" recurrence with
                                // swEscludiFestivi set. The holiday calendar comes from
                                // LibreriaPaghe.Varie.GiornoFestivo.
                                if(item.memo.TipoRicorrenza == "G" && item.memo.swEscludiFestivi==true)
                                {
                                    if (LibreriaPaghe.Varie.GiornoFestivo(giorno) == true) sw1 = false;
                                }

                                // A day must both match the recurrence and fall within the filter
                                // range. Days of the span outside the range are walked but produce
                                // nothing.
                                if (sw1 == true && giorno >= dataInizioFiltro && giorno <= dataFineFiltro)
                                {
                                    bool swletto = false;
                                    // Read marks are matched per occurrence day. Reading one day
                                    // of a recurring memo hides only that day's row, not the other
                                    // days.
                                    if (item.Letture.FirstOrDefault(x => x.IdTecnico == idTecnico && x.Data == giorno) != null) swletto = true;
                                    // A row is kept when this technician is the sender, when
                                    // someone else's memo is still unread for that day, or
                                    // whenever swIncludiLetti is true.
                                    if((item.memo.IdTecnico==idTecnico || (!swletto && item.memo.IdTecnico != idTecnico)) || swIncludiLetti==true)
                                    {
                                        Model.Memorandum memo = new Model.Memorandum();
                                        // Each row is a fresh model object filled from the entity.
                                        // Giorno then records which occurrence it represents, so
                                        // rows from one memo share no model instance.
                                        GestioneDB.CopiaProprieta<Libreria.Model.memorandum, Memorandum.Model.Memorandum>(item.memo, memo);
                                        memo.Mittente = item.mittente;
                                        memo.Giorno = giorno;
                                        memo.swLetto = swletto;
                                        // Own memos with TipoDestinatari "P" get "P", other own
                                        // memos get "U", and memos from anyone else get "E",
                                        // mirroring the DirezioneFiltro codes.
                                        if(item.memo.IdTecnico==idTecnico)
                                        {
                                            if (item.memo.TipoDestinatari == "P") memo.Direzione = "P";
                                            else memo.Direzione = "U";
                                        } 
                                        else memo.Direzione = "E";
                                        // Codes other than "A", "C" and "E" leave DescrizioneTipo
                                        // unset.
                                        if (item.memo.Tipo == "A") memo.DescrizioneTipo = "APPUNTAMENTO";
                                        else if(item.memo.Tipo == "C") memo.DescrizioneTipo = "COMUNICAZIONE";
                                        else if (item.memo.Tipo == "E") memo.DescrizioneTipo = "EMAIL";
                                        // TimeSpan.ToString gives "hh:mm:ss", and the first five
                                        // characters keep "hh:mm", e.g. 09:30:00 becomes "09:30".
                                        if (!FunzioniNumeriche.IsNullOrZero(item.memo.Ora))memo.DescrizioneOra = item.memo.Ora.Value.ToString().Substring(0, 5);
                                        if (!FunzioniNumeriche.IsNullOrZero(item.memo.OraFine)) memo.DescrizioneOraFine = item.memo.OraFine.Value.ToString().Substring(0, 5);

                                        foreach (var item2 in item.Destinatari)
                                        {
                                            Memorandumdestinatari dest = new Memorandumdestinatari();
                                            GestioneDB.CopiaProprieta<Libreria.Model.memorandumdestinatari, Memorandum.Model.Memorandumdestinatari>(item2, dest);
                                            memo.ListaDestinatari.Add(dest);
                                        }
                                        if(item.memo.Tipo=="E")
                                        {
                                            // With one recipient bridator address is shown; with
                                            // several the text "Multipli"; with none the field
                                            // stays unset.
                                            if (item.Destinatari.Count() == 1) memo.DestinatarioMail = item.Destinatari.First().IndirizzoEmail;
                                            else if (item.Destinatari.Count() > 1) memo.DestinatarioMail = "Multipli";
                                            // For emails the shown day and time come from the
                                            // registration timestamp, replacing the occurrence day
                                            // set above.
                                            memo.Giorno = item.memo.DataOraRegistrazione.Date;
                                            memo.Ora = item.memo.DataOraRegistrazione.TimeOfDay;
                                            // DescrizioneOra is still taken from the stored Ora of
                                            // the entity, not from the registration time assigned
                                            // on the line above.
                                            if (!FunzioniNumeriche.IsNullOrZero(item.memo.Ora)) memo.DescrizioneOra = item.memo.Ora.Value.ToString().Substring(0, 5);

                                        }
                                        // Every read mark of the memo is copied, including other
                                        // technicians' marks and other days, so each row carries
                                        // the full read history.
                                        foreach (var item2 in item.Letture)
                                        {
                                            Memorandumletture lett = new Memorandumletture();
                                            GestioneDB.CopiaProprieta<Libreria.Model.memorandumletture, Memorandum.Model.Memorandumletture>(item2, lett);
                                            memo.ListaLetture.Add(lett);
                                        }
                                        // A recurring memo adds one entry per matching day, in
                                        // ascending day order. No sorting is done across memos.
                                        lista.Add(memo);
                                    }
                                }
                            }
                        }
                        else
                        {
                            // Because && binds tighter than ||, the technician's own undated memos
                            // need a registration date within the range, while other technicians'
                            // memos pass whatever their date.
                            if (item.memo.IdTecnico == idTecnico && item.memo.DataOraRegistrazione.Date >= dataInizioFiltro && item.memo.DataOraRegistrazione.Date <= dataFineFiltro || item.memo.IdTecnico != idTecnico)
                            {
                                bool swletto = false;
                                // With no day to match, any read mark by this technician counts as
                                // read.
                                if (item.Letture.FirstOrDefault(x => x.IdTecnico == idTecnico) != null) swletto = true;
                                if ((item.memo.IdTecnico == idTecnico || (!swletto && item.memo.IdTecnico != idTecnico)) || swIncludiLetti == true)
                                {
                                    // The row is built as in the dated branch, except that Giorno
                                    // is assigned only for emails below.
                                    Model.Memorandum memo = new Model.Memorandum();
                                    GestioneDB.CopiaProprieta<Libreria.Model.memorandum, Memorandum.Model.Memorandum>(item.memo, memo);
                                    memo.Mittente = item.mittente;
                                    if (item.memo.IdTecnico == idTecnico)
                                    {
                                        if (item.memo.TipoDestinatari == "P") memo.Direzione = "P";
                                        else memo.Direzione = "U";
                                    }
                                    else memo.Direzione = "E";
                                    memo.swLetto = swletto;
                                    if (item.memo.Tipo == "A") memo.DescrizioneTipo = "APPUNTAMENTO";
                                    else if (item.memo.Tipo == "C") memo.DescrizioneTipo = "COMUNICAZIONE";
                                    else if (item.memo.Tipo == "E") memo.DescrizioneTipo = "EMAIL";
                                    if (!FunzioniNumeriche.IsNullOrZero(item.memo.Ora)) memo.DescrizioneOra = item.memo.Ora.Value.ToString().Substring(0, 5);
                                    if (!FunzioniNumeriche.IsNullOrZero(item.memo.OraFine)) memo.DescrizioneOraFine = item.memo.OraFine.Value.ToString().Substring(0, 5);

                                    foreach (var item2 in item.Destinatari)
                                    {
                                        Memorandumdestinatari dest = new Memorandumdestinatari();
                                        GestioneDB.CopiaProprieta<Libreria.Model.memorandumdestinatari, Memorandum.Model.Memorandumdestinatari>(item2, dest);
                                        memo.ListaDestinatari.Add(dest);
                                    }
                                    if (item.memo.Tipo == "E")
                                    {
                                        if (item.Destinatari.Count() == 1) memo.DestinatarioMail = item.Destinatari.First().IndirizzoEmail;
                                        else if (item.Destinatari.Count() > 1) memo.DestinatarioMail = "Multipli";
                                        memo.Giorno = item.memo.DataOraRegistrazione.Date;
                                        memo.Ora = item.memo.DataOraRegistrazione.TimeOfDay;
                                        if (!FunzioniNumeriche.IsNullOrZero(item.memo.Ora)) memo.DescrizioneOra = item.memo.Ora.Value.ToString().Substring(0, 5);

                                    }
                                    foreach (var item2 in item.Letture)
                                    {
                                        Memorandumletture lett = new Memorandumletture();
                                        GestioneDB.CopiaProprieta<Libreria.Model.memorandumletture, Memorandum.Model.Memorandumletture>(item2, lett);
                                        memo.ListaLetture.Add(lett);
                                    }
                                    lista.Add(memo);
                                }
                            }
                        }
                    }
                }
            }
            // Entries follow the order in which the query returned the memos. Within a dated memo
            // they follow its days.
            return lista;
        }

        /// <summary>
        /// First throws when no memo has this id. Recipients and read marks are loaded eagerly and
        /// copied, so the returned model no longer depends on the context.
        /// </summary>
        public Model.Memorandum GetMemorandum(int id)
        {
            Model.Memorandum item = null;
            using (var context = new LibreriaDBContext())
            {
                // Both Include calls are needed because the foreach loops below read these
                // collections after the single query.
                var memo = context.memorandum.Include("memorandumdestinatari").Include("memorandumletture").First(x => x.Id == id);
                item = new Model.Memorandum();
                GestioneDB.CopiaProprieta<Libreria.Model.memorandum, Memorandum.Model.Memorandum>(memo, item);
                foreach (var item2 in memo.memorandumdestinatari)
                {
                    Memorandumdestinatari dest = new Memorandumdestinatari();
                    GestioneDB.CopiaProprieta<Libreria.Model.memorandumdestinatari, Memorandum.Model.Memorandumdestinatari>(item2, dest);
                    item.ListaDestinatari.Add(dest);
                }
                foreach (var item2 in memo.memorandumletture)
                {
                    Memorandumletture lett = new Memorandumletture();
                    GestioneDB.CopiaProprieta<Libreria.Model.memorandumletture, Memorandum.Model.Memorandumletture>(item2, lett);
                    item.ListaLetture.Add(lett);
                }
            }
            return item;
        }


        /// <summary>
        /// Upsert keyed on itemdarec.Id. The recipient set is replaced wholesale, read marks are
        /// left as they are, and DataOraRegistrazione is reset to now on every save, updates
        /// included. The returned value is the result of GestioneDB.Salvadati.
        /// </summary>
        public bool Aggiorna(Memorandum.Model.Memorandum itemdarec)
        {
            bool rit = false;
            using (var context = new LibreriaDBContext())
            {
                var item = context.memorandum.Include("memorandumdestinatari").Include("memorandumletture").FirstOrDefault(x => x.Id == itemdarec.Id);
                if (item == null) item = new Libreria.Model.memorandum();
                else
                {
                    // Every stored recipient is removed before the model's list is re-added, so
                    // recipients dropped in the model disappear from the database.
                    foreach(var rec in item.memorandumdestinatari)
                    {
                        context.Remove(rec);
                    }
                }
                GestioneDB.CopiaProprieta<Memorandum.Model.Memorandum, Libreria.Model.memorandum>(itemdarec, item);
                item.DataOraRegistrazione = DateTime.Now;
                // A found entity is already tracked by the context, so only a new one (Id still 0
                // after the copy) has to be added.
                if (item.Id == 0) context.memorandum.Add(item);
                foreach (var dest in itemdarec.ListaDestinatari)
                {
                    // Resetting the Id makes each recipient insert as a new row. This also changes
                    // the caller's recipient objects.
                    dest.Id = 0;
                    Libreria.Model.memorandumdestinatari destr = new Libreria.Model.memorandumdestinatari();
                    GestioneDB.CopiaProprieta<Memorandum.Model.Memorandumdestinatari, Libreria.Model.memorandumdestinatari>(dest, destr);
                    item.memorandumdestinatari.Add(destr);
                }
                rit = GestioneDB.Salvadati(context);
                // Written back after the save so that a new memo's generated key reaches the
                // caller.
                itemdarec.Id = item.Id;
            }
            return rit;
        }
        /// <summary>
        /// Recipients are removed explicitly before the memo itself. When the id is not found,
        /// nothing is removed but Salvadati still runs and its result is returned.
        /// </summary>
        public bool Cancella(Memorandum.Model.Memorandum itemdacanc)
        {
            using (var context = new LibreriaDBContext())
            {
                var item = context.memorandum.Include("memorandumdestinatari").Include("memorandumletture").FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (item != null)
                {
                    foreach (var dest in item.memorandumdestinatari)
                    {
                        context.memorandumdestinatari.Remove(dest);
                    }
                    context.memorandum.Remove(item);
                }
                return GestioneDB.Salvadati(context);
            }
        }

        /// <summary>
        /// sw true records that the technician read the memo for the given day, stamped with the
        /// current time. sw false removes that mark. Both are idempotent: an existing mark is not
        /// duplicated, and a missing one is not an error.
        /// </summary>
        internal void Lettura(int idmemorandum, int idtecnico, DateTime? data, bool sw)
        {
            using (var context = new LibreriaDBContext())
            {
                if (sw==true)
                {
                    var data2 = context.memorandumletture.FirstOrDefault(x => x.IdMemorandum == idmemorandum && x.IdTecnico == idtecnico && x.Data==data);
                    if (data2 == null)
                    { 
                        data2=new Libreria.Model.memorandumletture();
                        data2.IdMemorandum = idmemorandum;
                        data2.IdTecnico = idtecnico;
                        data2.Data = data;
                        data2.DataOraLettura = DateTime.Now;
                        context.memorandumletture.Add(data2);
                        context.SaveChanges();
                    }
                }
                else
                {
                    var data2 = context.memorandumletture.FirstOrDefault(x => x.IdMemorandum == idmemorandum && x.IdTecnico == idtecnico && x.Data == data);
                    if (data2!=null)
                    { 
                        context.memorandumletture.Remove(data2);
                        context.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Matches read marks on the memo's own Data (its start date), not a row's Giorno. When
        /// Data is null, it returns every read mark of the memo. Only the read time and reader name
        /// are filled, ordered by read time.
        /// </summary>
        internal ObservableCollection<Model.Memorandumletture> CaricaLetture(Model.Memorandum memorandum)
        {
            using (var context = new LibreriaDBContext())
            {
                var query = from Tletture in context.memorandumletture
                            where Tletture.IdMemorandum == memorandum.Id && (Tletture.Data == memorandum.Data || memorandum.Data == null)
                            select new Model.Memorandumletture
                            {
                                DataOraLettura = Tletture.DataOraLettura,
                                NomeTecnico = Tletture.tecnici.anagrafica.RagionprineVane
                            };
                return new ObservableCollection<Model.Memorandumletture>(query.OrderBy(o => o.DataOraLettura));
            }
        }
        /// <summary>
        /// Copies every technician category into a Tabelle and sorts by Descrizione in memory after
        /// the context is closed.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaCategorie()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> list = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            Libreria.GestioneTabelle.Tabelle t;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (var item in context.tecnicicategorie)
                {
                    t = new Libreria.GestioneTabelle.Tabelle();
                    GestioneDB.CopiaProprieta<Libreria.Model.tecnicicategorie, Libreria.GestioneTabelle.Tabelle>(item, t);
                    list.Add(t);
                }
            }
            var rit = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(list.OrderBy(o => o.Descrizione));
            return rit;
        }
        /// <summary>
        /// Takes a fresh type list with only "A" marked as selected. The null direction applies no
        /// direction filter, swIncludiLetti is false, and there is no sender, subject or origin
        /// filter.
        /// </summary>
        internal ObservableCollection<Model.Memorandum> CaricaDatiAgenda(DateTime DataInizioFiltro, DateTime DataFineFiltro, Tecnici tecnicoCorrente)
        {
            var listatipi = GetListaTipi();
            listatipi.First(x => x.Codice == "A").Selezionato = true;
            return CaricaDati(tecnicoCorrente.Id, DataInizioFiltro, DataFineFiltro,listatipi,null,false,null,null,null);
        }
        /// <summary>
        /// Expense rows are keyed by memo, day and technician together, so each occurrence day of a
        /// recurring memo has its own expenses.
        /// </summary>
        internal ObservableCollection<Model.Memorandumnotaspese> GetNotaSpese(int idmemorandum, DateTime? giorno, int idtecnico)
        {
            ObservableCollection<Model.Memorandumnotaspese> lista = new ObservableCollection<Memorandumnotaspese>();
            Model.Memorandumnotaspese item;
            using (var context = new LibreriaDBContext())
            {
                var listarec = context.memorandumnotaspese.Where(x=>x.IdMemorandum==idmemorandum && x.Data==giorno && x.IdTecnico==idtecnico);
                foreach (var item2 in listarec)
                {
                    item = new Model.Memorandumnotaspese();
                    GestioneDB.CopiaProprieta<Libreria.Model.memorandumnotaspese, Memorandum.Model.Memorandumnotaspese>(item2, item);
                    lista.Add(item);
                }
            }
            return lista;
        }
        /// <summary>
        /// Same upsert pattern as Aggiorna: create when the Id is not found, add while the Id is 0,
        /// then write the generated Id back to the caller.
        /// </summary>
        public bool AggiornaNotaSpese(Memorandum.Model.Memorandumnotaspese itemdarec)
        {
            bool rit = false;
            using (var context = new LibreriaDBContext())
            {
                var item = context.memorandumnotaspese.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (item == null) item = new Libreria.Model.memorandumnotaspese();
                GestioneDB.CopiaProprieta<Memorandum.Model.Memorandumnotaspese, Libreria.Model.memorandumnotaspese>(itemdarec, item);
                if (item.Id == 0) context.memorandumnotaspese.Add(item);
                rit = GestioneDB.Salvadati(context);
                itemdarec.Id = item.Id;
            }
            return rit;
        }
        /// <summary>
        /// A missing id removes nothing, and the result of Salvadati is not passed back.
        /// </summary>
        public void CancellaNotaSpese(int iddacanc)
        {
            using (var context = new LibreriaDBContext())
            {
                var item = context.memorandumnotaspese.FirstOrDefault(z => z.Id == iddacanc);
                if (item != null)
                {
                    context.memorandumnotaspese.Remove(item);
                }
                GestioneDB.Salvadati(context);
            }
        }

        /// <summary>
        /// Returns null when no internal client has this anagrafica. If several match,
        /// FirstOrDefault takes the first one returned.
        /// </summary>
        internal short? KmCliente(int? idAnagrafica)
        {
            short? km = null;
            using (var context = new LibreriaDBContext())
            {
                var cli=context.clientiinterno.FirstOrDefault(z=>z.IdAnagrafica==idAnagrafica);
                if (cli != null) km = cli.DistanzaKm;
            }
            return km;
        }

        /// <summary>
        /// Returns all accounts, unsorted, as model copies.
        /// </summary>
        internal ObservableCollection<Account> CaricaAccount()
        {
            ObservableCollection<Account> list = new ObservableCollection<Account>();
            using (var context = new LibreriaDBContext())
            {
                foreach (var item in context.account)
                {
                    Memorandum.Model.Account t = new Account();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.account, Memorandum.Model.Account>(item, t);
                    list.Add(t);
                }
            }
            return list;
        }
        /// <summary>
        /// Same upsert pattern as AggiornaNotaSpese, applied to accounts.
        /// </summary>
        public bool AggiornaAccount(Account itemdarec)
        {
            bool rit = false;
            using (var context = new LibreriaDBContext())
            {
                var item = context.account.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (item == null) item = new Libreria.Model.account();
                GestioneDB.CopiaProprieta<Memorandum.Model.Account, Libreria.Model.account>(itemdarec, item);
                if (item.Id == 0) context.account.Add(item);
                rit= GestioneDB.Salvadati(context);
                itemdarec.Id = item.Id;
            }
            return rit;
        }
        /// <summary>
        /// As with expenses, a missing id is ignored, and the save result is discarded.
        /// </summary>
        public void CancellaAccount(int iddacanc)
        {
            using (var context = new LibreriaDBContext())
            {
                var item = context.account.FirstOrDefault(z => z.Id == iddacanc);
                if (item != null)
                { 
                    context.account.Remove(item);
                }
                GestioneDB.Salvadati(context);
            }
        }

        /// <summary>
        /// idtipo 1 lists companies, 2 customers/suppliers (clifor), 3 technicians and 4 internal
        /// clients. Any other value returns an empty list. Only entries with a non-empty email are
        /// included, and the result is sorted by RagionprineVane.
        /// </summary>
        internal ObservableCollection<Anagrafica> CaricaDestinatariEmail(int idtipo, Tabelle studioCorrente, GestioneAnagrafica.Model.SelezioniAnagrafiche raggruppamentoFiltro, Tabelle prodottoFiltro)
        {
            ObservableCollection<Anagrafica> listaanag = new ObservableCollection<Anagrafica>();
            using (var context = new LibreriaDBContext())
            {
                // The queries are deferred, so only the one chosen by the switch below actually
                // runs.
                var query = from Tazi in context.aziende 
                            where Tazi.anagrafica.IndirizzoEmail!=null && Tazi.anagrafica.IndirizzoEmail != "" 
                            select new
                            {
                                // Whole entities are projected here because the studio and
                                // grouping filters are applied in memory in case 1.
                                azienda = Tazi,
                                anagrafica = Tazi.anagrafica
                            };
                var query2 = from Tcli in context.clifor
                             where Tcli.anagrafica.IndirizzoEmail != null && Tcli.anagrafica.IndirizzoEmail != ""
                             select new Anagrafica
                             {
                                 IdTabella = Tcli.Id,
                                 CodiceTabella = Tcli.Codice,
                                 Id = Tcli.IdAnagrafica,
                                 RagionprineVane = Tcli.anagrafica.RagionprineVane,
                                 IndirizzoEmail = Tcli.anagrafica.IndirizzoEmail
                             };
                var query3 = from Ttec in context.tecnici
                             where Ttec.anagrafica.IndirizzoEmail != null && Ttec.anagrafica.IndirizzoEmail != ""
                             select new Anagrafica
                             {
                                 IdTabella = Ttec.Id,
                                 Id = Ttec.IdAnagrafica,
                                 RagionprineVane = Ttec.anagrafica.RagionprineVane,
                                 IndirizzoEmail = Ttec.anagrafica.IndirizzoEmail
                             };
                // A contract counts as active when DataScadenzaContratto is null or later than
                // today, so a contract expiring today is excluded. With a product given (Id not
                // 0), the client also needs a row for that article whose DataScadenza is null or
                // later than today.
                var query4 = from Tclint in context.clientiinterno
                             where Tclint.anagrafica.IndirizzoEmail != null && Tclint.anagrafica.IndirizzoEmail != "" && ( Tclint.DataScadenzaContratto==null || ((DateTime)Tclint.DataScadenzaContratto).Date>DateTime.Today) && (prodottoFiltro==null || prodottoFiltro.Id==0 || Tclint.prodottiinterno.FirstOrDefault(x=>x.IdArticoli==prodottoFiltro.Id && (x.DataScadenza==null || x.DataScadenza > DateTime.Today))!=null)
                             select new Anagrafica
                             {
                                 IdTabella = Tclint.Id,
                                 Id = Tclint.IdAnagrafica,
                                 RagionprineVane = Tclint.anagrafica.RagionprineVane,
                                 IndirizzoEmail = Tclint.anagrafica.IndirizzoEmail
                             };
                switch (idtipo)
                {
                    case 1:
                        foreach (var item in query)
                        {
                            bool sw = true;
                            // A studio with Id 0 means all studios. A grouping with Id 0 means no
                            // grouping filter; otherwise the company's Id must appear among the
                            // grouping's detail entries.
                            if (studioCorrente.Id != 0 && item.azienda.Studio != studioCorrente.Id) sw = false;
                            if (raggruppamentoFiltro.Id != 0 && raggruppamentoFiltro.SelezioniAnagraficheDettaglio.FirstOrDefault(x => x.Id == item.azienda.Id) == null) sw = false;
                            if (sw == true)
                            {
                                Anagrafica a = new Anagrafica();
                                a.IdTabella = item.azienda.Id;
                                a.CodiceTabella = item.azienda.Codice;
                                a.Id = item.anagrafica.Id;
                                a.RagionprineVane = item.anagrafica.RagionprineVane;
                                a.IndirizzoEmail = item.anagrafica.IndirizzoEmail;
                                listaanag.Add(a);
                            }
                        }
                        break;
                    case 2:
                        listaanag = new ObservableCollection<Anagrafica>(query2);
                        break;
                    case 3:
                        listaanag = new ObservableCollection<Anagrafica>(query3);
                        break;
                    case 4:
                        listaanag = new ObservableCollection<Anagrafica>(query4);
                        break;
                }
                return new ObservableCollection<Anagrafica>(listaanag.OrderBy(o => o.RagionprineVane));
            }
        }

        /// <summary>
        /// Moves the agenda and comunicazioni tables into the memo tables. It does nothing when
        /// both are empty. Each source row is deleted and saved together with its conversion, so a
        /// run that stops partway can be started again and continues with the rows that remain.
        /// </summary>
        internal void ImportaDatiVecchi()
        {
            using (var context = new LibreriaDBContext())
            {
                if (context.agenda.Count() == 0 && context.comunicazioni.Count() == 0) return;
            }
            // The "TravasoAgenda" lock is held from here to the UnLockTable call at the end,
            // around the whole transfer. The wait cursor is restored at the same point.
            Libreria.Lock.LockTable("TravasoAgenda",1);
            MessageBox.Show("Travaso dati in nuove tabelle! L'operazione potrebbe durare qualche minuto!");
            var cursor = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<Libreria.Model.tecnici>? listatecnici = null;
            using (var context = new LibreriaDBContext())
            {
                // Cached up front to check the technician ids found in communication recipient
                // strings.
                listatecnici = new ObservableCollection<Libreria.Model.tecnici>(context.tecnici);
                var query = from item in context.agenda
                            select new
                            {
                                agenda = item,
                                promemoria = item.promemoria,
                                notaspese= item.notaspese
                            };
                // ToList materialises the rows before the loop so entities can be removed and
                // saved inside it; each agenda row is saved on bridator own.
                foreach (var item in query.ToList())
                {
                    Libreria.Model.memorandum memo = new Libreria.Model.memorandum();
                    memo.IdTecnico = item.agenda.IdTecnico;
                    memo.Tipo = "C";
                    // TipoAgenda "A" becomes an appointment and any other value a communication.
                    // TipoDestinatari "P" makes each one visible to its technician only.
                    if(item.agenda.TipoAgenda=="A") memo.Tipo = "A";
                    memo.TipoDestinatari = "P";
                    memo.Oggetto = item.agenda.Oggetto;
                    memo.Corpo = item.agenda.DescrizioneIntervento;
                    memo.DataOraRegistrazione = item.agenda.DataInizio;
                    memo.Luogo = item.agenda.Luogo;
                    memo.IdAnagrafica = item.agenda.IdAnagrafica;
                    // A DataInizio of DateTime.MinValue is treated as "no date". Such rows are not
                    // added as memos (see the Add below), but their source rows are still deleted.
                    if (item.agenda.DataInizio == DateTime.MinValue) memo.Data = null;
                    else memo.Data = item.agenda.DataInizio;
                    // DataFine is set only when it differs from DataInizio, so single-day entries
                    // stay single-day spans.
                    if (item.agenda.DataInizio != item.agenda.DataFine) memo.DataFine = item.agenda.DataFine;
                    memo.Ora = item.agenda.OraInizio;
                    memo.OraFine = item.agenda.OraFine;
                    memo.TipoRicorrenza = item.agenda.TipoRicorrenza;
                    memo.swLunedi = item.agenda.RicorrenzaLunedi;
                    memo.swMartedi = item.agenda.RicorrenzaMartedi;
                    memo.swMercoledi = item.agenda.RicorrenzaMercoledi;
                    memo.swGiovedi = item.agenda.RicorrenzaGiovedi;
                    memo.swVenerdi = item.agenda.RicorrenzaVenerdi;
                    memo.swSabato = item.agenda.RicorrenzaSabato;
                    memo.swDomenica = item.agenda.RicorrenzaDomenica;
                    memo.swEscludiFestivi = item.agenda.SoloFeriale;
                    if (!string.IsNullOrEmpty(item.agenda.RiferimentoPaghe))
                    {
                        // The first character selects Provenienza ("R" gives "RL", "V" gives
                        // "RLV"), and the next ten characters are parsed as IdProvenienza. The
                        // text must be at least eleven characters long, with digits in that range,
                        // or Substring or Convert throws.
                        if (item.agenda.RiferimentoPaghe.Substring(0, 1) == "R") memo.Provenienza = "RL";
                        else if (item.agenda.RiferimentoPaghe.Substring(0, 1) == "V") memo.Provenienza = "RLV";
                        memo.IdProvenienza = Convert.ToInt32(item.agenda.RiferimentoPaghe.Substring(1, 10));
                    }

                    // Each reminder becomes a read mark for the agenda's technician, with day
                    // DataScadenza and time DataNotifica.
                    if (item.promemoria != null && item.promemoria.Count() != 0)
                    {
                        memo.memorandumletture = new List<Libreria.Model.memorandumletture>();
                        foreach (var pro in item.promemoria)
                        {
                            Libreria.Model.memorandumletture letture = new Libreria.Model.memorandumletture();
                            letture.IdTecnico = item.agenda.IdTecnico;
                            letture.Data = pro.DataScadenza;
                            letture.DataOraLettura = pro.DataNotifica;
                            memo.memorandumletture.Add(letture);
                        }
                    }
                    if (item.notaspese != null && item.notaspese.Count() != 0)
                    {
                        memo.memorandumnotaspese = new List<Libreria.Model.memorandumnotaspese>();
                        foreach (var sp in item.notaspese)
                        {
                            Libreria.Model.memorandumnotaspese spese = new Libreria.Model.memorandumnotaspese();
                            spese.IdTecnico = item.agenda.IdTecnico;
                            // Every expense row is dated with the agenda's DataInizio.
                            spese.Data = item.agenda.DataInizio;
                            spese.Tratta = sp.Tratta;
                            spese.Descrizione = sp.Descrizione;
                            spese.KmMezzoProprio = sp.KmMezzoProprio;
                            spese.Pedaggi = sp.Pedaggi;
                            spese.Vitto = sp.Vitto;
                            spese.Varie = sp.Varie;
                            memo.memorandumnotaspese.Add(spese);
                        }
                    }
                    // The new memo carries its read marks and expenses in its own collections, so
                    // adding it also inserts them.
                    if(item.agenda.DataInizio!=DateTime.MinValue) context.memorandum.Add(memo);

                    // Child rows are removed together with the agenda row, and everything is
                    // committed in one SaveChanges per source row.
                    foreach (var pro in item.promemoria)
                    {
                        context.Remove(pro);
                    }
                    foreach (var sp in item.notaspese)
                    {
                        context.Remove(sp);
                    }
                    context.Remove(item.agenda);
                    context.SaveChanges();
                }

                var query2 = from item in context.comunicazioni
                             select new
                             {
                                 comunicazione = item,
                                 letture=item.comunicazioniletture
                             };
                foreach (var item in query2.ToList())
                {
                    Libreria.Model.memorandum memo = new Libreria.Model.memorandum();
                    memo.IdTecnico = item.comunicazione.IdTecnici;
                    memo.Tipo = "C";
                    // A recipient string containing "@" marks the communication as an email.
                    if (item.comunicazione.Destinatari != null && item.comunicazione.Destinatari.Contains("@")) memo.Tipo = "E";
                    memo.Oggetto = item.comunicazione.Oggetto;
                    memo.Corpo=item.comunicazione.Corpo;
                    memo.Allegati= item.comunicazione.Allegati;
                    memo.DataOraRegistrazione=item.comunicazione.DataComunicazione;
                    memo.TipoDestinatari = "G";
                    // "G" is the default, used when TipoComunicazione is empty.
                    if (!string.IsNullOrEmpty(item.comunicazione.TipoComunicazione)) memo.TipoDestinatari = item.comunicazione.TipoComunicazione;
                    memo.swConfermaUnica = item.comunicazione.swConfermaUnica;
                    // Data is set from DataComunicazione, so every migrated communication becomes
                    // a dated single-day memo.
                    memo.Data = item.comunicazione.DataComunicazione;

                    if (item.letture != null && item.letture.Count() != 0)
                    {
                        memo.memorandumletture = new List<Libreria.Model.memorandumletture>();
                        // Reads with no technician are skipped, and each kept read is dated with
                        // the memo's Data.
                        foreach (var item3 in item.letture.Where(x => x.IdTecnico != null))
                        {
                            Libreria.Model.memorandumletture letture = new Libreria.Model.memorandumletture();
                            letture.IdTecnico = (int)item3.IdTecnico;
                            letture.Data = memo.Data;
                            letture.DataOraLettura = item3.DataOraLettura;
                            memo.memorandumletture.Add(letture);
                        }
                    }
                    if (!string.IsNullOrEmpty(item.comunicazione.Destinatari))
                    {
                        // Emails, or strings without "|", are split on ';' as addresses. Otherwise
                        // the parts between "|" are technician ids, e.g. "3|7|" gives ids 3 and 7
                        // with the empty last part skipped.
                        if (memo.Tipo=="E" || !item.comunicazione.Destinatari.Contains("|"))
                        {
                            memo.memorandumdestinatari = new List<Libreria.Model.memorandumdestinatari>();
                            var lista = item.comunicazione.Destinatari.Split(';');
                            foreach (var item2 in lista.Where(x => !string.IsNullOrEmpty(x)))
                            {
                                Libreria.Model.memorandumdestinatari dest = new Libreria.Model.memorandumdestinatari();
                                dest.IndirizzoEmail = item2;
                                // Addresses longer than 100 characters are cut to their first 100.
                                if (!string.IsNullOrEmpty(dest.IndirizzoEmail) && dest.IndirizzoEmail.Length > 100) dest.IndirizzoEmail = dest.IndirizzoEmail.Substring(0, 100);
                                memo.memorandumdestinatari.Add(dest);
                            }
                        }
                        else
                        {
                            var lista = item.comunicazione.Destinatari.Split('|');
                            if(lista.Count(x=>!string.IsNullOrEmpty(x))!=0)
                            {
                                memo.memorandumdestinatari = new List<Libreria.Model.memorandumdestinatari>();
                                foreach (var item2 in lista.Where(x => !string.IsNullOrEmpty(x)))
                                {
                                    // Convert.ToInt32 throws on a part that is not a number. Ids
                                    // with no matching technician in the cached list are dropped.
                                    int idtecnico = Convert.ToInt32(item2);
                                    if(listatecnici.FirstOrDefault(x=>x.Id== idtecnico)!=null)
                                    {
                                        Libreria.Model.memorandumdestinatari dest = new Libreria.Model.memorandumdestinatari();
                                        dest.IdDestinatario = idtecnico;
                                        memo.memorandumdestinatari.Add(dest);
                                    }
                                }
                            }

                        }

                    }
                    context.memorandum.Add(memo);

                    foreach (var pro in item.letture)
                    {
                        context.Remove(pro);
                    }
                    context.Remove(item.comunicazione);
                    context.SaveChanges();
                }
            }
            // Reached only after both tables have been fully transferred.
            Libreria.Lock.UnLockTable("TravasoAgenda", 1);
            Mouse.OverrideCursor = cursor;
            MessageBox.Show("Fine travaso dati in nuove tabelle!");
        }


        /// <summary>
        /// Builds a new list on every call, so selecting entries never touches another caller's
        /// list. The descriptions match the DescrizioneTipo texts set in CaricaDati.
        /// </summary>
        internal ObservableCollection<Tabelle> GetListaTipi()
        {
            ObservableCollection<Tabelle> rit = new ObservableCollection<Tabelle>();
            rit.Add(new Tabelle() { Codice="A",Descrizione="APPUNTAMENTO" });
            rit.Add(new Tabelle() { Codice = "C", Descrizione = "COMUNICAZIONE" });
            rit.Add(new Tabelle() { Codice = "E", Descrizione = "EMAIL" });
            return rit;
        }

        /// <summary>
        /// Starts with a blank entry ahead of the studios, which are named from their anagrafica.
        /// CaricaDestinatariEmail treats a studio with Id 0 as all studios.
        /// </summary>
        internal ObservableCollection<Tabelle> GetStudi()
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
                list.Add(new Tabelle());
                var query = from studio in context.studio
                            join anagrafica in context.anagrafica on studio.IdAnagrafica equals anagrafica.Id
                            select new
                            {
                                Id = studio.Id,
                                Descrizione = anagrafica.RagionprineVane
                            };
                foreach (var item in query)
                {
                    list.Add(new Tabelle() { Id = item.Id, Descrizione = item.Descrizione });
                }
                return list;
            }
        }

        /// <summary>
        /// Lists the distinct articles used in internal products of the current company, sorted by
        /// description, with a blank entry inserted at the top after sorting.
        /// </summary>
        internal ObservableCollection<Tabelle> GetProdottiInterno()
        {
            ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
            using (var context = new LibreriaDBContext())
            {
                var query = (from prodotti in context.prodottiinterno.Include("articoli")
                                where (int)prodotti.articoli.IdAziende == InfoGlobali.IdAziendaCorrente
                                select new Tabelle
                                {
                                    Id = prodotti.articoli.Id,
                                    Codice = prodotti.articoli.Codice,
                                    Descrizione = prodotti.articoli.Descrizione
                                }).Distinct();
                list= new ObservableCollection<Tabelle>(query.OrderBy(o => o.Descrizione));
                list.Insert(0, new Tabelle());
            }
            return list;
        }

        /// <summary>
        /// Saves the memo through Aggiorna only when no memo has the same Data, Provenienza,
        /// IdProvenienza and Oggetto. Repeated calls for the same deadline therefore do not create
        /// duplicates. Aggiorna uses its own context.
        /// </summary>
        internal void AggiornaScadenzaPaghe(Model.Memorandum item)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var rec = context.memorandum.FirstOrDefault(x => x.Data == item.Data && x.Provenienza == item.Provenienza && x.IdProvenienza == item.IdProvenienza && x.Oggetto == item.Oggetto);
                if (rec == null) Aggiorna(item);
            }
        }
    }
}

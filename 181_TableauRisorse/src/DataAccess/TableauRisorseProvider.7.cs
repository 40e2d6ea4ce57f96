/*
 * Loads and saves the charges and party members shown for a resource booking. PrendiAddebiti reads
 * the booked resource's department and its booking detail, then returns that detail's charges
 * joined to their articles. CaricaComponenti builds the member list for one charge point and day,
 * padded to the expected head count. AggiornaComponenti writes that list back: it saves member
 * rows and anagrafiche, moves any document image to a shared folder, and keeps the day's presence
 * rows in step with swPresenzaGiorno. Each unit of work opens its own LibreriaDBContext.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.DataAccess;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {
        /// <summary>
        /// Lists the charges of the booking detail that owns this resource booking, limited to the
        /// resource's department. Each row also gets a copy of bridator article as Servizio.
        /// </summary>
        internal ObservableCollection<TableauRisorse.Model.Prenotazioniaddebiti> PrendiAddebiti(TableauRisorse.Model.Prenotazionirisorse itemCorrente)
        {
            // Both values come from the booked resource, which must exist and have a department;
            // otherwise First or IdReparto.Value throws.
            int idstruttura = 0;
            int idreparto = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                var qrisorsa = db.risorse.First(x => x.Id == itemCorrente.IdRisorsa);
                idstruttura = qrisorsa.IdStrutturaRicettiva;
                idreparto = qrisorsa.IdReparto.Value;
            }
            int idprenotazionidettaglio = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The detail Id is read from the stored row, so only itemCorrente.Id needs to be
                // set; First throws if that row no longer exists.
                var qpre = db.prenotazionirisorse.First(x => x.Id == itemCorrente.Id);
                idprenotazionidettaglio = qpre.IdPrenotazioniDettaglio;
            }

            ObservableCollection<TableauRisorse.Model.Prenotazioniaddebiti> lista = new ObservableCollection<TableauRisorse.Model.Prenotazioniaddebiti>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // This is an inner join, so a charge whose IdServizio matches no article is left
                // out, as are charges from other departments in the same detail.
                var query = from Tdata in db.prenotazioniaddebiti
                            join Tart in db.articoli on Tdata.IdServizio equals Tart.Id
                            where Tdata.IdPrenotazioniDettaglio == idprenotazionidettaglio && Tdata.IdReparto == idreparto
                            select new { addebito = Tdata, articolo = Tart };
                foreach (var item in query)
                {

                    TableauRisorse.Model.Prenotazioniaddebiti riga = new TableauRisorse.Model.Prenotazioniaddebiti();

                    // Copies the entity's properties onto the model row, then attaches the joined
                    // article as a separate model object.
                    GestioneDB.CopiaProprieta(item.addebito, riga);
                    riga.Servizio = new TableauRisorse.Model.Articoli();
                    GestioneDB.CopiaProprieta(item.articolo, riga.Servizio);

                    lista.Add(riga);
                }
            }
            return lista;
        }
        /// <summary>
        /// Returns the members of detail iddettaglio in Id order, numbered from 1 in Ordine, with
        /// swPresenzaGiorno set when a presence row exists for idpda on datapresenza. The list is
        /// padded with blank rows up to numerocomponenti but never trimmed. For example, 2 stored
        /// members and numerocomponenti 4 give stored rows with Ordine 1 and 2, and blank rows with
        /// Ordine 3 and 4.
        /// </summary>
        internal ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti> CaricaComponenti(int iddettaglio, int numerocomponenti, int idpda, DateTime datapresenza)
        {
            int i = 0;
            ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti> lstComponenti = new ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var query = from Tpc in db.prenotazionicomponenti
                            where Tpc.IdPrenotazioniDettaglio == iddettaglio
                            orderby Tpc.Id ascending
                            select new { componente = Tpc, anagrafica = Tpc.anagrafica, carte = Tpc.carteaddebito, swPresenzaGiorno = Tpc.puntiaddebitopresenze.Where(x => x.IdPuntiAddebito == idpda && x.Data == datapresenza).FirstOrDefault() == null ? false : true };

                foreach (var item in query.ToList())
                {
                    TableauRisorse.Model.Prenotazionicomponenti riga = new TableauRisorse.Model.Prenotazionicomponenti();
                    GestioneDB.CopiaProprieta(item.componente, riga);
                    // A member with no linked anagrafica still gets an empty one, because
                    // AggiornaComponenti reads Anagrafica.Cognome and Nome without a null check.
                    if (item.anagrafica != null)
                        riga.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.anagrafica.Id);
                    else
                        riga.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    riga.swPresenzaGiorno = item.swPresenzaGiorno;
                   
                        i++;
                        riga.Ordine = i;
                   
                    lstComponenti.Add(riga);
                }
                if (lstComponenti.Count < numerocomponenti)
                {
                    // Padding rows have Id 0 and only the detail Id set, so AggiornaComponenti
                    // treats them as new rows.
                    for (int j = lstComponenti.Count; j < numerocomponenti; j++)
                    {
                        TableauRisorse.Model.Prenotazionicomponenti riga = new TableauRisorse.Model.Prenotazionicomponenti();
                        riga.IdPrenotazioniDettaglio = iddettaglio;
                        riga.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                        i++;
                        riga.Ordine = i;
                        lstComponenti.Add(riga);
                    }

                }
                // When nobody is marked present that day, every non-guest row is marked present by
                // default. This includes padding rows, because a null swOspite counts as false.
                if (lstComponenti.Where(x => x.swPresenzaGiorno).Count() == 0)
                {
                    foreach (TableauRisorse.Model.Prenotazionicomponenti item in lstComponenti.Where(x => !x.swOspite.GetValueOrDefault()))
                    {
                        item.swPresenzaGiorno = true;
                    }
                }
            }
               
           return lstComponenti;
        }
        /// <summary>
        /// Saves the members marked present on datapresenza and syncs presence rows for charge
        /// point idpda. A marked member with an Id ends up with one presence row, and any other
        /// member loses its matching row. New rows get their Id written back onto the caller's
        /// objects.
        /// </summary>
        internal void AggiornaComponenti(ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti> listaComponenti, int idpda, DateTime datapresenza)
        {
            // The list is copied so the filter below leaves the caller's collection intact; the
            // member objects are shared, so Id changes still reach the caller.
            ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti> lstComponenti = new ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti>(listaComponenti);

            // For any licence code other than the one compared here, members with no IdAnagrafica
            // are skipped entirely, including their presence rows.
            if (InfoGlobali.LicenzaUso != "862")
                lstComponenti = new ObservableCollection<TableauRisorse.Model.Prenotazionicomponenti>(lstComponenti.Where(x => x.IdAnagrafica != null));

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (TableauRisorse.Model.Prenotazionicomponenti componente in lstComponenti)
                {
                    if (componente.swPresenzaGiorno)
                    {
                        prenotazionicomponenti item = null;
                        if (componente.Id == 0)//è nuova
                            item = new prenotazionicomponenti();
                        else//è una riga già inserita ma interamente modificata o solo parzialmente
                            item = db.prenotazionicomponenti.FirstOrDefault(x => x.Id == componente.Id);

                        // Copying onto a tracked row is enough for the SaveChanges below to write
                        // the edits of an existing member.
                        GestioneDB.CopiaProprieta(componente, item);

                        if (componente.Id == 0)//è riga appena creata da inserite
                            db.prenotazionicomponenti.Add(item);

                        if (!string.IsNullOrEmpty(componente.Anagrafica.Cognome) || !string.IsNullOrEmpty(componente.Anagrafica.Nome))
                        {//occrre Salvare l'anagrafica pichè possibilmente modificata solo da Tavolo Servizio
                            // A linked record is reloaded, so the names just typed are replaced by
                            // the stored ones before RagionprineVane is rebuilt.
                            if (componente.IdAnagrafica != 0 && componente.IdAnagrafica != null)
                                componente.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(componente.IdAnagrafica.Value);
                            // RagionprineVane becomes the surname, followed by a single space and
                            // the name when a name exists; a surname alone stays as it is.
                            componente.Anagrafica.RagionprineVane = componente.Anagrafica.Cognome;
                            if (!string.IsNullOrEmpty(componente.Anagrafica.Nome))
                                componente.Anagrafica.RagionprineVane = componente.Anagrafica.RagionprineVane + " " + componente.Anagrafica.Nome;
                            GestioneAnagraficaProvider.PutAnagrafica(componente.Anagrafica);
                            item.IdAnagrafica = componente.Anagrafica.Id;
                        }

                        // Saving here assigns the new row bridator Id, which is needed below for the
                        // presence row.
                        db.SaveChanges();//aggiorna la prenotazione componente con l'id anagrafica appena inserita

                        // Writing the Id back lets the presence step below run for new rows, and
                        // makes a later call update this row instead of inserting it again.
                        componente.Id = item.Id;
                        if (!string.IsNullOrEmpty(componente.ImmagineDocumento))
                        {
                            // The target is a documenti folder under the server's shared folder,
                            // in a subfolder named after the current database, and it is created
                            // if missing.
                            string _PathCartellaCondivisa = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + InfoGlobali.DatabaseCorrente + "";
                            if (!System.IO.Directory.Exists(_PathCartellaCondivisa))
                                System.IO.Directory.CreateDirectory(_PathCartellaCondivisa);

                            string oldext = System.IO.Path.GetExtension(componente.ImmagineDocumento);

                            // The file name is AO, then IdAnagrafica padded to ten digits, then
                            // -0001 and the source extension; for example, IdAnagrafica 42 with a
                            // .jpg source gives AO0000000042-0001.jpg.
                            string nomef = _PathCartellaCondivisa + "\\AO" + componente.IdAnagrafica.Value.ToString("0000000000") + "-0001" + oldext; 

                            // The source is deleted only after the copy returns, so a copy that
                            // throws leaves the original in place.
                            System.IO.File.Copy(componente.ImmagineDocumento, nomef);
                            System.IO.File.Delete(componente.ImmagineDocumento);//cancella il vecchio file ma non tutta la sessione
                        }
                    }
                    // A presence row is added only if none exists for this charge point, member
                    // and date, so repeated saves create no duplicates.
                    if (componente.swPresenzaGiorno && componente.Id != 0)
                    {
                        var qpresenza = db.puntiaddebitopresenze.FirstOrDefault(x => x.IdPuntiAddebito == idpda && x.IdComponente == componente.Id && x.Data == datapresenza);
                        if (qpresenza == null)
                        {
                            qpresenza = new puntiaddebitopresenze() { Data = datapresenza, IdComponente = componente.Id, IdPuntiAddebito = idpda };
                            db.puntiaddebitopresenze.Add(qpresenza);
                            db.SaveChanges();
                        }
                    }
                    else
                    {
                        // A member not marked present, or still without an Id, has any matching
                        // presence row removed.
                        var qpresenza = db.puntiaddebitopresenze.FirstOrDefault(x => x.IdPuntiAddebito == idpda && x.IdComponente == componente.Id && x.Data == datapresenza);
                        if (qpresenza != null)
                        {
                            db.Remove(qpresenza);
                            db.SaveChanges();
                        }
                    }

                }
            }
        }
    }
}

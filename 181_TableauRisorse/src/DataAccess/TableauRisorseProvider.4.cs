/*
 * These methods read and update resource bookings and their parent booking records, each through
 * its own short-lived LibreriaDBContext, so no tracked entities carry over from one call to the
 * next. CheckInImpegno writes guest counts, meal, restaurant notes and the registry link onto an
 * existing booking, then may move a document image into a shared folder. CaricaPrenotazioni turns
 * the bookings of one room on one date into UI models whose tooltips list the charged articles.
 * CercaOmbrellone looks up the charge point code and booking progressive through an active card
 * code, and AggiornaAnnotazioni writes registry annotations only when they differ.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using static Libreria.FunzioniConversioni;
using static Libreria.FunzioniNumeriche;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {
        /// <summary>
        /// Returns the Id of the parent prenotazioni record, not of the resource booking, and
        /// writes the booking Id back into itemCorrente.
        /// </summary>
        internal int CheckInImpegno(Model.Prenotazionirisorse itemCorrente)
        {
            int IdStrutturaRicettiva = 0;
            int IdReparto = 0;
            int IdCameriere = 0;
            int Progressivo = 0;
            using (Libreria.DataContext.LibreriaDBContext Qdati = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws if the resource does not exist, and IdReparto.Value throws when the
                // department is null, so the resource must exist and have a department.
                Libreria.Model.risorse Trisorsa = Qdati.risorse.First(x => x.Id == itemCorrente.IdRisorsa);
                IdStrutturaRicettiva = Trisorsa.IdStrutturaRicettiva;
                IdReparto = Trisorsa.IdReparto.Value;
            }
            // A second context is opened so the booking graph is loaded with bridator detail, booking
            // and registry navigations ready for editing.
            using (Libreria.DataContext.LibreriaDBContext Qdati = new Libreria.DataContext.LibreriaDBContext())
            {
                // The booking must exist: FirstOrDefault yields null otherwise, and the next line
                // dereferences it.
                Libreria.Model.prenotazionirisorse Tpre = Qdati.prenotazionirisorse.Include("prenotazionidettaglio").Include("prenotazionidettaglio.prenotazioni").Include("prenotazionidettaglio.prenotazioni.anagrafica").FirstOrDefault(x => x.Id == itemCorrente.Id);
                Libreria.Model.prenotazionidettaglio pred = Tpre.prenotazionidettaglio;
                Libreria.Model.prenotazioni Tpren = pred.prenotazioni;
                Tpren.NoteRistorante = itemCorrente.NoteRistorante;
                Tpre.NumeroAdulti = itemCorrente.NumeroAdulti;
                Tpre.NumeroBambini = itemCorrente.NumeroBambini;
                // The total guest count is recomputed from adults and children rather than copied
                // from itemCorrente.
                Tpre.NumeroOspiti = ToInt(AggiungiValore(itemCorrente.NumeroAdulti, itemCorrente.NumeroBambini));
                Tpre.Pasto = itemCorrente.Pasto;
                Tpren.IdAnagrafica = itemCorrente.IdAnagrafica;
                // Changes are saved before the ids and progressive are read back from the tracked
                // entities.
                Qdati.SaveChanges();
                IdCameriere = Tpren.Id;
                itemCorrente.Id = Tpre.Id;
                Progressivo = Tpren.Progressivo;
            }
            // The image step runs only after the database save, so a failure here leaves the
            // booking changes already stored.
            if (!String.IsNullOrEmpty(itemCorrente.ImmagineDocumento))
            {
                // The UNC path is made of server, share, a documenti folder and the current
                // database name, so each database keeps its own folder.
                String DirectoryDocumenti = @"\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + Libreria.InfoGlobali.DatabaseCorrente;
                if (!Directory.Exists(DirectoryDocumenti))
                    Directory.CreateDirectory(DirectoryDocumenti);
                String Estensione = Path.GetExtension(itemCorrente.ImmagineDocumento);
                // The name pads the registry id to ten digits; for example, IdAnagrafica 42 with a
                // .jpg source gives AO0000000042-0001.jpg. IdAnagrafica must not be null.
                String NomeFile = DirectoryDocumenti + @"\AO" + itemCorrente.IdAnagrafica.Value.ToString("0000000000") + "-0001" + Estensione;
                bool Sostituisci = true;
                // On an existing target the user decides: No keeps both the old file and the
                // source image, while Yes deletes the old file so the copy below has a free
                // target.
                if (File.Exists(NomeFile))
                {
                    if (MessageBox.Show("Esiste già un'immagine associata all'anagrafica corrente! Vuoi sostituirla?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                        Sostituisci = false;
                    else
                        File.Delete(NomeFile);
                }
                if (Sostituisci)
                {
                    // Copy followed by deleting the source acts as a move, and the copy is
                    // complete before the source is removed.
                    File.Copy(itemCorrente.ImmagineDocumento, NomeFile);
                    File.Delete(itemCorrente.ImmagineDocumento);
                }
            }
            return IdCameriere;
        }

        /// <summary>
        /// Returns a new collection, empty when nothing matches; only bookings with a charge point,
        /// covering the date inclusively and whose parent booking state is not CA are included.
        /// </summary>
        internal ObservableCollection<Model.Prenotazionirisorse> CaricaPrenotazioni(Model.Risorse salaCorrente, DateTime dataLavoro)
        {
            ObservableCollection<Model.Prenotazionirisorse> Elenco = new ObservableCollection<Model.Prenotazionirisorse>();
            using (Libreria.DataContext.LibreriaDBContext Qdati = new Libreria.DataContext.LibreriaDBContext())
            {
                // The projection brings the booking, its parent, its charges with their articles
                // and its charge point back in one query.
                var Ldati = Qdati.prenotazionirisorse.Where(Tpre => Tpre.IdRisorsa == salaCorrente.Id && Tpre.IdPuntiAddebito != null && Tpre.DataInizio <= dataLavoro && Tpre.DataFine >= dataLavoro && Tpre.prenotazionidettaglio.prenotazioni.Stato != "CA")
                    .Select(Tpre => new
                    {
                        prerisorsa = Tpre,
                        prenotazione = Tpre.prenotazionidettaglio.prenotazioni,
                        addebiti = Tpre.prenotazionidettaglio.prenotazioniaddebiti.Select(Tadd => new { addebito = Tadd, articolo = Tadd.articoli }),
                        pda = Tpre.puntiaddebito
                    });
                foreach (var item in Ldati)
                {
                    Model.Prenotazionirisorse Titem = new Model.Prenotazionirisorse();
                    // Base fields come from the entity through CopiaProprieta; the lines below add
                    // the display fields taken from the related records.
                    Libreria.GestioneDB.CopiaProprieta(item.prerisorsa, Titem);
                    Titem.Descrizione = item.prenotazione.Descrizione;
                    Titem.CodicePDA = item.pda.Codice;
                    Titem.DescrizionePDA = item.pda.Descrizione;
                    // The tooltip starts with the booking description, and each charged article is
                    // then appended on a new line.
                    Titem.Tooltip = item.prenotazione.Descrizione;
                    Titem.IdComponente = item.prenotazione.IdComponentePagante;
                    foreach (var item1 in item.addebiti)
                    {
                        Titem.Tooltip += Environment.NewLine + item1.articolo.Descrizione;
                    }
                    Elenco.Add(Titem);
                }
            }
            return Elenco;
        }

        
        /// <summary>
        /// Returns 0 and sets ombrellone to an empty string when no active card has this code or
        /// its booking has no resource booking for idrisorsa covering datalavoro.
        /// </summary>
        internal int CercaOmbrellone(int idrisorsa, DateTime datalavoro, string codiceCarta, out string ombrellone)
        {
            int NumeroPrenotazione = 0;
            ombrellone = String.Empty;
            using (Libreria.DataContext.LibreriaDBContext Qdati = new Libreria.DataContext.LibreriaDBContext())
            {
                var Ldati = Qdati.carteaddebito.Where(Qcar => Qcar.Stato == "A" && Qcar.Codice == codiceCarta)
                      .Select(Qcar => new
                      {
                          componente = Qcar.prenotazionicomponenti,
                          dettaglio = Qcar.prenotazionicomponenti.prenotazionidettaglio,
                          prenotazione = Qcar.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                          ombrelloni = Qcar.prenotazionicomponenti.prenotazionidettaglio.prenotazionirisorse.Where(Qpris => Qpris.risorse.Id == idrisorsa && Qpris.DataInizio <= datalavoro && Qpris.DataFine >= datalavoro).Select(Qpris => new { pda = Qpris.puntiaddebito })
                      });
                // Each First or FirstOrDefault call on Ldati runs the query again, and only the
                // first card and its first matching resource booking are used.
                if (Ldati.FirstOrDefault() != null)
                    if (Ldati.First().ombrelloni.FirstOrDefault() != null)
                    {
                        ombrellone = Ldati.First().ombrelloni.First().pda.Codice;
                        NumeroPrenotazione = Ldati.First().prenotazione.Progressivo;
                    }
                return NumeroPrenotazione;
            }
        }

        /// <summary>
        /// Does nothing when the registry record is missing or its annotations already match, so
        /// SaveChanges runs only on a real change.
        /// </summary>
        internal void AggiornaAnnotazioni(GestioneAnagrafica.Model.Anagrafica anagrafica)
        {
            using (Libreria.DataContext.LibreriaDBContext Qdati = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.anagrafica Tgest = Qdati.anagrafica.Where(x => x.Id == anagrafica.Id).FirstOrDefault();
                if(Tgest != null && Tgest.Annotazioni != anagrafica.Annotazioni)
                {
                    Tgest.Annotazioni = anagrafica.Annotazioni;
                    Qdati.SaveChanges();
                }
            }
        }
    }
}

/*
 * Reads and writes booking data through a new LibreriaDBContext in each method, disposed before
 * the method returns, so no state is shared and the methods can be called in any order. One method
 * lists a month's bookings of a resource together with their puntiaddebito, room code and
 * departure date. Two add gestionepuntiaddebito records in state "A" for a pasto value. The last
 * finds an article by code and its price in a reparto.
 */
using System;
using System.Linq;
using System.Data;
using System.Collections.ObjectModel;  
using Libreria.Model;
using Libreria.DataContext;
using Libreria;
using TableauRisorse.Model;
using System.Runtime.CompilerServices;
using System.Windows.Controls;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {

      

        internal ObservableCollection<Prenotazionirisorse> CaricaPrenotazioniPlanning(Model.Risorse salaCorrente, int mesecorrente,int annocorrente)
        {
            // The range spans the whole month: for mesecorrente 4, datini is day 1 and datfin is
            // day 30, found by adding one month and stepping back one day.
            DateTime datini = new DateTime(annocorrente, mesecorrente, 1);
            DateTime datfin = datini.AddMonths(1).AddDays(-1);

            var res = new ObservableCollection<Prenotazionirisorse>();
         
            using (LibreriaDBContext dd = new LibreriaDBContext())
            {
                // A booking is kept when it overlaps the month (starts on or before datfin and
                // ends on or after datini), has a puntiaddebito and its parent prenotazioni is not
                // in state "CA". camera is the Codice of the first resource in the same dettaglio
                // whose tipologia Tipo is "C".
                var Lista1 = from Tpre in dd.prenotazionirisorse
                             where Tpre.IdRisorsa == salaCorrente.Id && Tpre.IdPuntiAddebito != null && Tpre.DataInizio <= datfin && Tpre.DataFine >= datini && Tpre.prenotazionidettaglio.prenotazioni.Stato != "CA"
                             select new { prerisorsa = Tpre, prenotazione = Tpre.prenotazionidettaglio.prenotazioni, pda = Tpre.puntiaddebito, camera = Tpre.prenotazionidettaglio.prenotazionirisorse.Where(x=>x.risorse.tipologierisorse.Tipo=="C").FirstOrDefault().risorse.Codice, dettaglio = Tpre.prenotazionidettaglio};
                foreach (var Tpr in Lista1)
                {
                    Prenotazionirisorse Ris = new Prenotazionirisorse();

                    // Properties of the stored row are copied first, so the lines below overwrite
                    // or add values taken from the related rows.
                    GestioneDB.CopiaProprieta(Tpr.prerisorsa, Ris);

                    Ris.Descrizione = Tpr.prenotazione.Descrizione;
                    Ris.CodicePDA = Tpr.pda.Codice;
                    Ris.DescrizionePDA = Tpr.pda.Descrizione;
                    Ris.Camera = Tpr.camera;
                    Ris.NumeroOspiti= Tpr.prerisorsa.NumeroOspiti;
                    Ris.Pasto = Tpr.prerisorsa.Pasto;
                    Ris.DataPartenza = Tpr.dettaglio.DataPartenza;
                    Ris.Camera = Tpr.camera;
                    res.Add(Ris);
                }
            }
            return res;
        }

        internal void ConfermaTavolo(Puntiaddebito pdaCorrente, int idprenotazionicomponenti, string pasto,int coperti)
        {

            using (LibreriaDBContext dd = new LibreriaDBContext())
            {
                // An existing "A" record for the same puntiaddebito and pasto is left as it is, so
                // Coperti and IdPrenotazioniComponenti are set only when a new record is created.
                var Pre = (from Tpre in dd.gestionepuntiaddebito
                           where Tpre.IdPuntiAddebito == pdaCorrente.Id && Tpre.Pasto==pasto && Tpre.Stato=="A"
                           select Tpre).FirstOrDefault();

                if (Pre == null)
                {
                    Pre = new gestionepuntiaddebito();
                    Pre.IdPuntiAddebito = pdaCorrente.Id;
                    Pre.Pasto = pasto;
                    Pre.DataRegistrazione = DateTime.Now;
                    Pre.Stato = "A";
                    Pre.Utente = InfoGlobali.CodiceUtente;
                    Pre.Coperti = coperti;
                    Pre.IdPrenotazioniComponenti = idprenotazionicomponenti;
                    dd.gestionepuntiaddebito.Add(Pre);
                }
                // Called even when nothing was added, in which case no row changes.
                dd.SaveChanges();
            }
          
        }

        internal void ConfermaTavoli(Model.Risorse salaCorrente, string pasto)
        {
            using (LibreriaDBContext dd = new LibreriaDBContext())
            {
                // Only entries of Tipo "T" that are not Libero are handled, and all new records
                // are saved together by the single SaveChanges at the end.
                foreach (var pda in salaCorrente.ListaPuntiAddebito.Where(x => x.TipiPuntiAddebiti.Tipo == "T"))
                {
                    if (pda.Stato != StatoOggetto.Libero)
                    {
                        var Pre = (from Tpre in dd.gestionepuntiaddebito
                                   where Tpre.IdPuntiAddebito == pda.Id && Tpre.Pasto == pasto && Tpre.Stato == "A"
                                   select Tpre).FirstOrDefault();

                        if (Pre == null)
                        {
                            Pre = new gestionepuntiaddebito();
                            Pre.IdPuntiAddebito = pda.Id;
                            Pre.Pasto = pasto;
                            Pre.DataRegistrazione = DateTime.Now;
                            Pre.Stato = "A";
                            dd.gestionepuntiaddebito.Add(Pre);
                        }
                        // Unlike ConfermaTavolo, the user is written on existing records too, not
                        // only on new ones.
                        Pre.Utente = InfoGlobali.CodiceUtente;
                    }
                }
                dd.SaveChanges();
            }
        }

        internal void LeggiPrezzo(int idStrutturaRicettiva, int? idreparto, string codiceServizio, out decimal? valore, out int? idservizio)
        {
            // Both outputs stay null when idreparto has no value or no article matches
            // codiceServizio.
            valore = null;
            idservizio = null;
            if (idreparto.HasValue)
            {
                using (LibreriaDBContext dd = new LibreriaDBContext())
                {
                    // First throws if no struttura has the given id, and .Value throws if its
                    // IdAzienda is null.
                    var Str = (from Tpre in dd.strutturericettive
                               where Tpre.Id == idStrutturaRicettiva
                               select Tpre).First();

                    var IdGruppo = Str.IdAzienda.Value;

                    var Art = (from Tpre in dd.articoli
                               where Tpre.Codice == codiceServizio
                               select Tpre).FirstOrDefault();
                    if (Art != null)
                    {
                        // idservizio is set as soon as the article is found, even if the reparto
                        // has no price row for it, so callers can get an id with a null valore.
                        idservizio = Art.Id;
                        var idarticolo = Art.Id;

                        var ser = (from pre in dd.servizireparti
                                   where pre.IdServizio == idarticolo && pre.IdReparto == idreparto
                                   select pre).FirstOrDefault();
                        if (ser != null)
                            valore = ser.Prezzo;
                    }
                }
            }

        }
    }
}

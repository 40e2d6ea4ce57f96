/*
 * Turns booking history entries not yet flagged for the channel into Prenotazioni, and later flags
 * them. getStoricoDisponibilita returns entries whose swChannel is null or false. AggiornaStorico
 * sets swChannel to true on all such entries of one booking, so later reads no longer return them.
 * SalvaStorico records a note about a channel booking that was not found, attaching it to a
 * placeholder booking that it creates if none exists. Each method opens and disposes its own
 * LibreriaDBContext.
 */
using ChannelManager.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.DataAccess;
using Microsoft.EntityFrameworkCore;

namespace ChannelManager.DataAccess {
  public partial class ChannelManagerProvider {

    /// <summary>
    /// Returns only the unflagged entries whose booking belongs to the given structure.
    /// </summary>
    internal List<Prenotazioni> GetStoricoDisponibilita(int idstruttura) {
      return getStoricoDisponibilita(idstruttura);
    }

    /// <summary>
    /// Returns the unflagged entries for every structure.
    /// </summary>
    internal List<Prenotazioni> GetStoricoDisponibilita() {
      return getStoricoDisponibilita();
    }

    /// <summary>
    /// Rows are joined with their booking and filtered on swChannel in the database; only entries
    /// with swChannel null or false are returned. Each history entry yields bridator own Prenotazioni,
    /// so one booking with several unsent entries appears several times.
    /// </summary>
    private List<Prenotazioni> getStoricoDisponibilita(int? idstruttura = null) {
      // With LicenzaUso "463", a request for structure 2 gets the entries of structure 1 instead.
      if (InfoGlobali.LicenzaUso == "463" && idstruttura == 2)
        idstruttura = 1;

      using (LibreriaDBContext dd = new LibreriaDBContext()) {
        // Each date comes from the history entry when it has one, otherwise from the booking.
        List<Prenotazioni> elencoPrenotazioni = dd.storicoprenotazioni.
          Join(dd.prenotazioni, storico => storico.IdPrentotazione, prenotazioni => prenotazioni.Id,
          (storico, prenotazioni) => new { storico, prenotazioni })
          .Where(x => x.storico.swChannel == null || x.storico.swChannel == false)
          .Select(h => new Prenotazioni {
            IdStrutturaRicettiva = h.prenotazioni.IdStrutturaRicettiva,
            Id = h.prenotazioni.Id,
            Progressivo = h.prenotazioni.Progressivo,
            DataInizio = h.storico.DataInizio != null ? h.storico.DataInizio.Value : h.prenotazioni.DataInizio,
            DataFine = h.storico.Datafine != null ? h.storico.Datafine.Value : h.prenotazioni.DataFine,
            Stato = h.prenotazioni.Stato,
            NoteGenerali = h.storico.Annotazioni,
          }).ToList();

        // The structure filter runs in memory after all unflagged entries are loaded; with no
        // idstruttura the full list is returned.
        if (idstruttura.HasValue)
          elencoPrenotazioni = new List<Prenotazioni>(elencoPrenotazioni.Where(x => x.IdStrutturaRicettiva == idstruttura));

        return elencoPrenotazioni;
      }
    }

    internal void SalvaStorico(string idchannel) {

      using (LibreriaDBContext dd = new LibreriaDBContext()) {

        // The placeholder is the first booking with Progressivo 0 and Stato "CA", so later calls
        // reuse it instead of creating another.
        prenotazioni p = dd.prenotazioni.FirstOrDefault(x => x.Progressivo == 0 && x.Stato == "CA");
        if (p == null) {
          p = new prenotazioni();
          p.Descrizione = "Prenotazioni channel non trovate";
          p.Progressivo = 0;
          p.DataPrenotazione = new DateTime(2018, 1, 1);
          p.DataInizio = new DateTime(2018, 1, 1);
          p.DataFine = new DateTime(2999, 12, 31);
          p.Stato = "CA";
          p.IdChannelManager = "00000000";
          dd.Add(p);
        }

        // Saved before AggiornaStorico so that a new placeholder has bridator Id.
        GestioneDB.Salvadati(dd);

        LibreriaHotelProvider.AggiornaStorico(p.Id);

        // The entry is linked through the navigation property and copies the placeholder's
        // IdChannelManager; swChannel is left unset, so getStoricoDisponibilita will return it.
        storicoprenotazioni os = new storicoprenotazioni();
        os.prenotazioni = p;
        os.Utente = "CHANNELMANAGER";
        os.DataModifica = DateTime.Now;
        os.Annotazioni = "Pr." + idchannel + " non trovata e non cancellata ";
        os.IdChannelManager = p.IdChannelManager;
        dd.storicoprenotazioni.Add(os);


        GestioneDB.Salvadati(dd);
      }
    }

    internal void AggiornaStorico(int id) {

      using (LibreriaDBContext dd = new LibreriaDBContext()) {
        // Only unflagged entries of this booking are loaded; if there are none, nothing is
        // changed.
        var lstrecore = dd.storicoprenotazioni.Where(x => x.IdPrentotazione == id && (x.swChannel == null || x.swChannel == false)).ToList();
        foreach (storicoprenotazioni s in lstrecore) {
          s.swChannel = true;
        }

        GestioneDB.Salvadati(dd);
      }
    }
  }
}

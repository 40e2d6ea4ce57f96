/*
 * Adds to the booking view-model a report of bookings with deposits and penalties, history
 * recording, a spreadsheet import of bookings and rooms, and dialogs for guests, notes and
 * duplicate checks. Most methods work on ItemCorrente, the booking being edited. Callers must set
 * it first, or the method loads or builds it itself, and ElencoAcconti and ImportazioneUmbria set
 * it back to null when done. Reads and writes go through the shared provider. Every
 * AggiornaStorico overload ends in the DateTime pair version, which saves a history row and then a
 * JSON snapshot of ItemCorrente.
 */
namespace Prenotazioni.VVModel;

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Input;
using Controlli;
using Libreria;
using Main;
using Prenotazioni.Model;

public partial class PrenotazioniVVM : INotifyPropertyChanged
{
    #region method

    /// <summary>
    /// Builds the deposits report for the current structure and status filters. With a printer name
    /// and no preview it prints numerocopie copies directly on nomestampante. With preview, or with
    /// an empty printer name, it opens the report window instead.
    /// </summary>
    public void ElencoAcconti(string nomestampante, short numerocopie, bool swanteprima)
    {
        Mouse.OverrideCursor = Cursors.Wait;
        var listastampabile = provider.GetPrenotazioniAcconti(IdStrutturaRicettivaFiltro, ListaStatoFiltro);
        // Filtering runs only if at least one booking has swAcconti set; otherwise the provider
        // list goes to the report unchanged.
        if (listastampabile.FirstOrDefault(x => x.swAcconti is true) is not null)
        {
            foreach (var item in listastampabile.Where(x => x.swAcconti is true))
            {
                // Each flagged booking is loaded into ItemCorrente because Preconto works on the
                // current item. It is selected when its ListaAcconti amounts sum below what
                // Preconto(true) returns. For example, 200 received against 500 keeps it and 500
                // against 500 drops it. A null result compares false, so the booking is not
                // selected.
                ItemCorrente = GetPrenotazione(item.Progressivo);
                decimal? acconti = Preconto(true);
                if (ItemCorrente.ListaAcconti.Sum(x => x.Importo) < acconti)
                    item.Selezione = true;
            }

            // Unflagged bookings always stay. Flagged ones stay only when Selezione is true, as
            // set by the loop above.
            listastampabile = new(listastampabile.Where(x => x.swAcconti is false || x.Selezione is true));
        }

        // Cleared because the loop left ItemCorrente on the last booking it checked.
        ItemCorrente = null;
        var listapenali = provider.GetPrenotazioniPenali
            (IdStrutturaRicettivaFiltro, ListaStatoFiltro);
        // The report gets two data sources in this order: the filtered deposit list, then the
        // penalty list.
        ObservableCollection<object> dt = new() { listastampabile, listapenali };

        List<ParametriReport> ListaParametri = new();
        string nomestrutturaricettiva = string.Empty;
        // Struttura shows the single structure's name when only one exists. Otherwise it shows
        // "Tutte" when no structure filter is set, or the description of the filtered structure.
        if (ListaStruttureRicettive.Count == 1)
            nomestrutturaricettiva = ListaStruttureRicettive.First().Descrizione;
        else
        {
            if (IdStrutturaRicettivaFiltro is null)
                nomestrutturaricettiva = "Tutte";
            else
            {
                nomestrutturaricettiva = ListaStruttureRicettiveFiltro.FirstOrDefault
                    (x => x.Id == IdStrutturaRicettivaFiltro).Descrizione;
            }
        }

        ListaParametri.Add(new ParametriReport { Nome = "Struttura", Valore = nomestrutturaricettiva });
        ElsatixRepo rp = new("Prenotazioni", dt, "ElencoAcconti.rdlc", ListaParametri);
        if (!string.IsNullOrEmpty(nomestampante))
        {
            if (swanteprima is true)
                rp.ShowDialog();
            else
            {
                rp.NomeStampante = nomestampante;
                rp.NumeroCopie = numerocopie;
                rp.StampaDiretta();
            }
        }
        else
            rp.ShowDialog();

        Mouse.OverrideCursor = Cursors.Arrow;
    }

    /// <summary>
    /// Opens the new-guest window on a fresh RisorsaCambio preset to one guest. The window gets
    /// this view-model, so its result is read back from RisorsaCambio.
    /// </summary>
    internal void NuovoOspite()
    {
        RisorsaCambio = new();
        RisorsaCambio.NumeroOspiti = 1;
        WPFPrenotazioniNuovoOspite ws = new(this);
        ws.ShowDialog();
        if (RisorsaCambio.IdRisorsa == 0)
            return;
    }

    /// <summary>
    /// Reloads the booking with this id into ItemCorrente and records a history entry without a
    /// date range. Nothing is written when the id is not found.
    /// </summary>
    public void AggiornaStorico(int idprenotazione)
    {
        ItemCorrente = provider.GetPrenotazioneById(idprenotazione);
        if (ItemCorrente is not null)
            AggiornaStorico(DateTime.MinValue, DateTime.MinValue);
    }

    /// <summary>
    /// Records a history entry for the current ItemCorrente, with no date range.
    /// </summary>
    public void AggiornaStorico()
    {
        AggiornaStorico(DateTime.MinValue, DateTime.MinValue);
    }

    /// <summary>
    /// When the dates changed, the range stored spans both stays: old 10 to 15 and new 12 to 18
    /// give 10 to 18. With no previous booking or unchanged dates, no range is stored. corrente
    /// must not be null when precedente is given.
    /// </summary>
    public void AggiornaStorico(Prenotazioni precedente, Prenotazioni corrente)
    {
        if (precedente is null || ((precedente.DataInizio == corrente.DataInizio) && (precedente.DataFine == corrente.DataFine)))
            AggiornaStorico(DateTime.MinValue, DateTime.MinValue);
        else
        {
            DateTime datainizio = precedente.DataInizio;
            if (corrente.DataInizio < datainizio)
                datainizio = corrente.DataInizio;

            DateTime datafine = precedente.DataFine;
            if (corrente.DataFine > datafine)
                datafine = corrente.DataFine;

            AggiornaStorico(datainizio, datafine);
        }
    }

    /// <summary>
    /// Writes a history row with time, user and booking id, so ItemCorrente must be set. The range
    /// is stored only when IsNullOrZero reports datainizio as set. The overloads above pass
    /// DateTime.MinValue when no range is wanted.
    /// </summary>
    internal async Task AggiornaStorico(DateTime datainizio, DateTime datafine)
    {
        Storicoprenotazioni storico = new();
        storico.DataModifica = DateTime.Now;
        storico.Utente = InfoGlobali.CodiceUtente;
        storico.IdPrentotazione = ItemCorrente.Id;
        if (!datainizio.IsNullOrZero())
        {
            storico.DataInizio = datainizio;
            storico.Datafine = datafine;
        }

        // The id returned here links the JSON snapshot to this history row, so the two saves must
        // run in this order.
        int idstorico = provider.AggiornaStorico(storico);
        await provider.AggiornaStoricoJson(idstorico, ItemCorrente);
    }

    /// <summary>
    /// Imports bookings from a fixed Excel file, reading rows 2 to 360. A cell holding "--" is
    /// treated as empty throughout.
    /// </summary>
    internal void ImportazioneUmbria()
    {
        FunzioniExcel ferrio = new(@"c:\umbria\prenotazioni.xls");
        string voucher = string.Empty;
        // adulti, bambini and importovisa carry header-row values over to the room rows that
        // follow.
        int adulti = 0;
        int bambini = 0;
        decimal importovisa = 0;
        decimal importopt = 0;
        // The arrival time is read from the header row but is not assigned to the booking or bridator
        // rooms.
        TimeSpan? oraarrivo = null;
        // Each spreadsheet row is either a booking header or a room line of the current booking. A
        // row starts a new booking when bridator voucher differs from the previous one or bridator channel
        // column is not "--". Otherwise it adds a room to the booking opened by the nearest header
        // row above it.
        for (int riga = 2; riga <= 360; riga++)
        {
            string voucherletto = (string)ferrio.LeggiCella("A" + riga.ToString());
            string canale = (string)ferrio.LeggiCella("C" + riga.ToString());
            if ((voucher != voucherletto) || (canale != "--"))
            {
                voucher = voucherletto;
                NuovoItem = true;
                ItemCorrente = new();
                ItemCorrente.IdStrutturaRicettiva = InfoGlobali.IdStrutturaRicettivaCorrente;
                // Each new booking gets a fresh number from the provider and starts in status CO
                // on the hotel's default channel. The channel switch below may replace that
                // channel.
                ItemCorrente.Progressivo = provider.AssegnaProgressivo();
                ItemCorrente.DataPrenotazione = DateTime.Today;
                ItemCorrente.Stato = "CO";
                ItemCorrente.ListaDettaglio = new();
                ItemCorrente.ListaAcconti = new();
                ItemCorrente.IdCanale = DatiGeneraliHotel.IdCanale;
                // Read as an object and turned into text, so a numeric cell is kept as well.
                string letto = ((object)ferrio.LeggiCella("B" + riga.ToString())).ToString();
                if (letto != "--")
                    ItemCorrente.Voucher = letto;

                switch (canale)
                {
                    // Portal rows take the portal channel and the customer whose name equals the
                    // channel text, e.g. AIRBNB links the customer named AIRBNB.
                    case "BOOKING.COM":
                    case "AIRBNB":
                    case "EXPEDIA":
                        ItemCorrente.IdCanale = DatiGeneraliHotel.IdCanalePortali;
                        ItemCorrente.IdClifor = ListaClifor.FirstOrDefault(x => x.RagionprineVane == canale).Id;
                        break;

                    case "WUBOOK":
                        ItemCorrente.IdCanale = DatiGeneraliHotel.IdCanaleBookingEngine;
                        break;

                    // ZAK, "--" and any text not listed keep the default channel set above.
                    case ("ZAK"):
                        break;

                    case ("--"):
                        break;
                }
                ItemCorrente.DataInizio = Convert.ToDateTime(ferrio.LeggiCella("D" + riga.ToString()));
                ItemCorrente.DataFine = Convert.ToDateTime(ferrio.LeggiCella("E" + riga.ToString()));
                ItemCorrente.DataPrenotazione = Convert.ToDateTime(ferrio.LeggiCella("F" + riga.ToString()));
                // Kept in the shared fields rather than on the booking, because every room row
                // below applies them.
                adulti = Convert.ToInt16(ferrio.LeggiCella("G" + riga.ToString()));
                bambini = Convert.ToInt16(ferrio.LeggiCella("H" + riga.ToString()));
                string orarioletto = (string)ferrio.LeggiCella("I" + riga.ToString());
                if (orarioletto != "--")
                    oraarrivo = TimeSpan.Parse(orarioletto);
                else
                    oraarrivo = null;

                GestioneAnagrafica.Model.Anagrafica anagrafica = new() { TipoSoggetto = "01" };
                anagrafica.Nome = (string)ferrio.LeggiCella("K" + riga.ToString());
                anagrafica.Cognome = (string)ferrio.LeggiCella("L" + riga.ToString());
                // The display name is the surname, a space, then the given name, and it also
                // becomes the booking description.
                anagrafica.RagionprineVane = anagrafica.Cognome + " " + anagrafica.Nome;
                anagrafica.LocalitaLegale = (string)ferrio.LeggiCella("M" + riga.ToString());
                anagrafica.IndirizzoLegale = (string)ferrio.LeggiCella("N" + riga.ToString());
                // The address is cut to bridator first 35 characters. A 40-character address keeps only
                // characters 0 to 34.
                if (anagrafica.IndirizzoLegale is not null && anagrafica.IndirizzoLegale.Length > 35)
                    anagrafica.IndirizzoLegale = anagrafica.IndirizzoLegale[..35];
                // Read as an object and turned into text, so a phone stored as a number keeps its
                // digits.
                anagrafica.NumeroTelefono1 = ((object)ferrio.LeggiCella("O" + riga.ToString())).ToString();
                anagrafica.IndirizzoEmail = (string)ferrio.LeggiCella("P" + riga.ToString());
                // The guest record is saved before the booking so that bridator Id can be linked to it
                // on the next line.
                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
                ItemCorrente.IdAnagrafica = anagrafica.Id;
                ItemCorrente.Descrizione = anagrafica.RagionprineVane;

                // Column R either marks a pending booking, which sets status AC, or names a
                // colour. The colour is matched against ListaColori ignoring case and stored with
                // the list's spelling.
                string colore = (string)ferrio.LeggiCella("R" + riga.ToString());
                switch (colore)
                {
                    case ("--"):
                        break;

                    case ("PENDING"):
                        ItemCorrente.Stato = "AC";
                        break;

                    default:
                        ItemCorrente.Colore = ListaColori.Where(z => z.Descrizione is not null)
                            .FirstOrDefault(x => x.Descrizione.ToUpper() == colore.ToUpper()).Descrizione;
                        break;
                }

                // gestione acconti
                importovisa = Convert.ToDecimal(ferrio.LeggiCella("V" + riga.ToString()));
                // The column V amount waits for the first room row of this booking; column Z goes
                // into importopt.
                importopt = Convert.ToDecimal(ferrio.LeggiCella("Z" + riga.ToString()));

                ItemCorrente.NoteGenerali = (string)ferrio.LeggiCella("AB" + riga.ToString());
            }
            else
            {
                // A room row adds one detail to the booking opened above it. The detail copies
                // that booking's dates and length of stay, and every sub-list starts empty.
                NuovoItem = false;
                DettaglioCorrente = new();
                DettaglioCorrente.DataArrivo = ItemCorrente.DataInizio;
                DettaglioCorrente.DataPartenza = ItemCorrente.DataFine;
                DettaglioCorrente.Durata = ItemCorrente.Durata;
                DettaglioCorrente.ListaTipologie = new();
                DettaglioCorrente.ListaComponenti = new();
                DettaglioCorrente.ListaCamere = new();
                DettaglioCorrente.ListaRisorse = new();
                DettaglioCorrente.ListaAddebiti = new();
                DettaglioCorrente.ListaSconti = new();
                DettaglioCorrente.ListaPasti = new();
                DettaglioCorrente.ListaConti = new();
                DettaglioCorrente.Descrizione = ((object)ferrio.LeggiCella("AD" + riga.ToString())).ToString();
                ItemCorrente.ListaDettaglio.Add(DettaglioCorrente);
                string camera = ((object)ferrio.LeggiCella("AC" + riga.ToString())).ToString().Trim();
                // This one room code from the sheet is changed to the code ListaCamere uses,
                // before the lookup below.
                if (camera == "MIMOSA CAM")
                    camera = "MIMOSA II";

                RisorsaCorrente = new();
                RisorsaCorrente.IdRisorsa = ListaCamere.FirstOrDefault(x => x.Codice == camera).Id;
                // Each room gets the header's full guest count, e.g. 2 adults and 1 child give 3
                // guests with 1 child on every room.
                RisorsaCorrente.NumeroOspiti = adulti + bambini;
                RisorsaCorrente.NumeroBambini = bambini;
                DettaglioCorrente.ListaCamere.Add(RisorsaCorrente);

                AddebitoCorrente = new();
                // One charge per room for service BB, in the first department with TipoProduzione
                // 1, valued from column AJ.
                AddebitoCorrente.IdServizio = ListaServizi.FirstOrDefault(x => x.Codice == "BB").Id;
                AddebitoCorrente.IdReparto = ListaRepartiCompleta.FirstOrDefault(x => x.TipoProduzione == 1).Id;
                AddebitoCorrente.Addebito = "C";
                AddebitoCorrente.DataInizio = DettaglioCorrente.DataArrivo;
                AddebitoCorrente.Quantita = 1;
                AddebitoCorrente.Periodicita = 1;
                AddebitoCorrente.TipoAddebito = "C";
                AddebitoCorrente.Valore = Convert.ToDecimal(ferrio.LeggiCella("AJ" + riga.ToString()));

                DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                // The column V amount becomes an extra charge only on the first room row after a
                // header. Zeroing importovisa keeps later rooms of the same booking from repeating
                // it.
                if (importovisa != 0)
                {
                    AddebitoCorrente = new();
                    AddebitoCorrente.IdServizio = 3;
                    AddebitoCorrente.IdReparto = 59;
                    AddebitoCorrente.Addebito = "C";
                    AddebitoCorrente.DataInizio = DettaglioCorrente.DataArrivo;
                    AddebitoCorrente.Quantita = 1;
                    AddebitoCorrente.TipoAddebito = "C";
                    AddebitoCorrente.Valore = importovisa;
                    DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                    importovisa = 0;
                }
            }

            // Runs for every row: a booking is inserted on its header row and updated again after
            // each of its room rows.
            provider.Aggiorna(ItemCorrente, NuovoItem);
        }
        // The workbook is closed and ItemCorrente cleared only after the last row.
        ferrio.Close();
        ItemCorrente = null;
        MessageBox.Show("Fine importazione!");
    }

    /// <summary>
    /// Edits the head-housekeeping note of ItemCorrente in a box that opens with the current note.
    /// Cancelling keeps the old note.
    /// </summary>
    internal void ImpostaNotaGovernanteCapo()
    {
        InputBox ib = new("Imposta la nota", TipoTexbox.Standard, 70);
        ib.Valore = ItemCorrente.NoteGovernanteCapo;
        ib.ShowDialog();
        if (ib.DialogResult is false)
            return;

        ItemCorrente.NoteGovernanteCapo = ib.ValoreStringa;
    }

    /// <summary>
    /// Asks the provider for bookings similar to ItemCorrente and shows a warning with their count.
    /// It does not stop the booking.
    /// </summary>
    internal void ControlloDuplicati()
    {
        int numerocopie = 0;
        if (provider.CtrDuplicatiPrenotazione(ItemCorrente, out numerocopie))
            MessageBox.Show("Attenzione esistono già " + numerocopie.ToString() + " prenotazioni con dati simili!",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
    }

    /// <summary>
    /// Opens the note builder on the booking's housekeeping note and replaces the note only when
    /// the window is confirmed.
    /// </summary>
    internal void SelezioneNoteMultiple()
    {
        WPFPrenotazioniNoteMultiple ws = new(this);
        ws.NotaOrigine = ItemCorrente.NoteGovernante;
        ws.ShowDialog();
        if (ws.DialogResult == true)
            ItemCorrente.NoteGovernante = ws.NotaCostruita;
    }

    /// <summary>
    /// The builder always starts from RisorsaCorrente's note. With tipo "T" the result is stored on
    /// TipologiaCorrente, otherwise back on RisorsaCorrente.
    /// </summary>
    internal void SelezioneNoteMultipleCamera(string tipo)
    {
        WPFPrenotazioniNoteMultiple ws = new(this);
        ws.NotaOrigine = RisorsaCorrente.NoteGovernante;
        ws.ShowDialog();
        if (ws.DialogResult == true)
        {
            if (tipo == "T")
                TipologiaCorrente.NoteGovernante = ws.NotaCostruita;
            else
                RisorsaCorrente.NoteGovernante = ws.NotaCostruita;
        }
    }

    #endregion method

    #region declarations


    #endregion declarations
}

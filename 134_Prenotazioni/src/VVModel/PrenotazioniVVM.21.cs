/*
 * Builds and shows the printed card for the current booking, and restores the booking list view
 * after returning to it. StampaScheda first commits an open detail editor, then turns ItemCorrente
 * into named text parameters and several flat row collections. It passes these, with the report
 * file SchedaPrenotazione.rdlc, to ElsatixRepo and shows the result as a dialog. PosizionaElenco
 * works on the user control at the top of ListaUC: it may re-sort ListaPrenotazioni, rebinds the
 * list view, reapplies the saved sort and selects the row matching UltimaPrenotazione. Both
 * methods read shared view-model state such as ItemCorrente, the lookup lists and
 * ListaPrenotazioni.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Planning.Model;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;

namespace Prenotazioni.VVModel
{
  public partial class PrenotazioniVVM : INotifyPropertyChanged
  {
    /// <summary>
    /// Prints the current booking. Every parameter value is text: nullable dates become short date
    /// strings or empty, and nullable flags become "SI", "NO" or empty. Some lookups write
    /// descriptions back onto ItemCorrente, so printing can change the booking object.
    /// </summary>
    internal void StampaScheda()
    {
      // While the detail editor is open, its changes are applied first so the card shows them. If
      // AggiornaDettaglio returns false, nothing is printed.
      if (swDettaglioAperto)
        if (!AggiornaDettaglio())
          return;
      // Each ParametriReport pairs a Nome with a text Valore, and the whole list goes to the
      // report viewer. The same variable is reused for every new parameter, so each block must
      // create a fresh instance before setting its fields.
      var listaparametri = new List<ParametriReport>();
      var parametro = new ParametriReport();
      parametro.Nome = "Progressivo";
      parametro.Valore = ItemCorrente.Progressivo.ToString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Descrizione";
      parametro.Valore = ItemCorrente.Descrizione;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "DataInizio";
      parametro.Valore = ItemCorrente.DataInizio.ToShortDateString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "DataFine";
      parametro.Valore = ItemCorrente.DataFine.ToShortDateString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Durata";
      parametro.Valore = ItemCorrente.Durata.ToString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "TotaleCamere";
      parametro.Valore = ItemCorrente.TotaleCamere.ToString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "TotaleOspiti";
      parametro.Valore = ItemCorrente.TotaleOspiti.ToString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "DataPrenotazione";
      parametro.Valore = ItemCorrente.DataPrenotazione.ToShortDateString();
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "DataScadenza";
      // Value is read only after IsNullOrZero reports false. Otherwise the expiry parameter is
      // empty.
      if (!ItemCorrente.DataScadenza.IsNullOrZero<DateTime?>()) parametro.Valore = ItemCorrente.DataScadenza.Value.ToShortDateString();
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "StrutturaRicettiva";
      // The structure name is filled only when more than one structure is listed. With one
      // structure or none, the parameter stays empty.
      if (ListaStruttureRicettive.Count() > 1) parametro.Valore = ListaStruttureRicettive.FirstOrDefault(x => x.Id == ItemCorrente.IdStrutturaRicettiva).Descrizione;
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Agenzia";
      // The agency text is the Clifor code, a space, then the name from AnagraficaClifor. For
      // example, code "AG1" and name "Viaggi" give "AG1 Viaggi".
      if (ItemCorrente.Clifor != null) parametro.Valore = ItemCorrente.Clifor.Codice + " " + ItemCorrente.AnagraficaClifor.RagionprineVane;
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Referente";
      if (ItemCorrente.AnagraficaCliente != null) parametro.Valore = ItemCorrente.AnagraficaCliente.RagionprineVane;
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Mercato";
      // When a market id is set but its description is empty, the description is taken from
      // ListaMercati and stored on ItemCorrente. Later prints then reuse it instead of looking it
      // up again.
      if (ItemCorrente.IdMercato.HasValue && string.IsNullOrEmpty(ItemCorrente.DescrizioneMercato)) ItemCorrente.DescrizioneMercato = ListaMercati.First(x => x.Id == ItemCorrente.IdMercato).Descrizione;
      parametro.Valore = ItemCorrente.DescrizioneMercato;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Canale";
      // Same pattern as the market: a missing channel description is looked up in ListaCanali by
      // IdCanale and kept on the booking.
      if (ItemCorrente.IdCanale.HasValue && string.IsNullOrEmpty(ItemCorrente.DescrizioneCanale)) ItemCorrente.DescrizioneCanale = ListaCanali.First(x => x.Id == ItemCorrente.IdCanale).Descrizione;
      parametro.Valore = ItemCorrente.DescrizioneCanale;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Listino";
      // The price list description comes from PrendiListino, called only when IdCtrHotel is set
      // and non-zero.
      if (!ItemCorrente.IdCtrHotel.IsNullOrZero<int?>()) parametro.Valore = PrendiListino(ItemCorrente.IdCtrHotel).Descrizione;
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Colore";
      parametro.Valore = ItemCorrente.Colore;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Voucher";
      parametro.Valore = ItemCorrente.Voucher;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Package";
      parametro.Valore = ItemCorrente.PackageNumber;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Stato";
      // The state code is shown as its description from ListaStatoCompleta, matched on Codice.
      parametro.Valore = ListaStatoCompleta.FirstOrDefault(x => x.Codice == ItemCorrente.Stato).Descrizione;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      // The parameter named NoteRicevimento carries NotePrenotazione.
      parametro.Nome = "NoteRicevimento";
      parametro.Valore = ItemCorrente.NotePrenotazione;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "NoteConto";
      parametro.Valore = ItemCorrente.NoteConto;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "NoteRistorante";
      parametro.Valore = ItemCorrente.NoteRistorante;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "DataRistorante";
      if (!ItemCorrente.DataNoteRistorante.IsNullOrZero<DateTime?>()) parametro.Valore = ItemCorrente.DataNoteRistorante.Value.ToShortDateString();
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "NotePreparazione";
      // NotePreparazione holds the description of the room preparation chosen by
      // IdPreparazioneCamera, not a free note.
      if (!ItemCorrente.IdPreparazioneCamera.IsNullOrZero<int?>()) parametro.Valore = ListaPreparazioneCamere.First(x => x.Id == ItemCorrente.IdPreparazioneCamera).Descrizione;
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "NoteGovernante";
      parametro.Valore = ItemCorrente.NoteGovernante;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "GruppoEffettivo";
      // Three-way mapping of a nullable flag: true gives "SI", false gives "NO", null gives an
      // empty string. The four flags below use the same pattern.
      if (ItemCorrente.swGruppoEffettivo.GetValueOrDefault()) parametro.Valore = "SI";
      else if (ItemCorrente.swGruppoEffettivo == false) parametro.Valore = "NO";
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "BloccaCamere";
      if (ItemCorrente.swBloccoCamere.GetValueOrDefault()) parametro.Valore = "SI";
      else if (ItemCorrente.swBloccoCamere == false) parametro.Valore = "NO";
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "ContiSeparati";
      if (ItemCorrente.swContiSeparati.GetValueOrDefault()) parametro.Valore = "SI";
      else if (ItemCorrente.swContiSeparati == false) parametro.Valore = "NO";
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "TassaAgenzia";
      if (ItemCorrente.swTassaSoggiornoPerConto.GetValueOrDefault()) parametro.Valore = "SI";
      else if (ItemCorrente.swTassaSoggiornoPerConto == false) parametro.Valore = "NO";
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "EvidenzaPlanning";
      if (ItemCorrente.swEvidenziaPlanning.GetValueOrDefault()) parametro.Valore = "SI";
      else if (ItemCorrente.swEvidenziaPlanning == false) parametro.Valore = "NO";
      else parametro.Valore = string.Empty;
      listaparametri.Add(parametro);
      // Card holder, number and security code are copied as they are. The expiry string is built
      // in the next steps.
      string CCIntestatario, CCNumero, CCCvv, CCScadenza;
      CCIntestatario = ItemCorrente.CCIntestatario;
      CCNumero = ItemCorrente.CCNumero;
      CCCvv = ItemCorrente.CCCvv;
      CCScadenza = string.Empty;
      // The expiry starts with the month padded to two digits, and the year is appended after a
      // slash. For example, month 3 with year 2027 gives "03/2027", and month 3 with year 27 gives
      // "03/27". With no month but a year, the result starts with the slash, e.g. "/27".
      if (!ItemCorrente.CCScadenzaMese.IsNullOrZero()) CCScadenza = ItemCorrente.CCScadenzaMese.Value.ToString("00");
      if (!ItemCorrente.CCScadenzaAnno.IsNullOrZero())
      {
        // Years above 100 are printed with four digits, smaller ones with two, so both short and
        // full years stored on the booking print correctly.
        if (ItemCorrente.CCScadenzaAnno > 100) CCScadenza += "/" + ItemCorrente.CCScadenzaAnno.Value.ToString("0000");
        else CCScadenza += "/" + ItemCorrente.CCScadenzaAnno.Value.ToString("00");
      }
      parametro = new ParametriReport();
      parametro.Nome = "EsposizioneCartaCredito";
      // EsposizioneCartaCredito is "SI" only when LicenzaUso equals "723". The card parameters
      // below are added whatever this flag holds.
      if (InfoGlobali.LicenzaUso == "723") parametro.Valore = "SI";
      else parametro.Valore = "NO";
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "CCIntestatario";
      parametro.Valore = CCIntestatario;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "CCNumero";
      parametro.Valore = CCNumero;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "CCCvv";
      parametro.Valore = CCCvv;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "CCScadenza";
      parametro.Valore = CCScadenza;
      listaparametri.Add(parametro);
      parametro = new ParametriReport();
      parametro.Nome = "Annotazioni";
      parametro.Valore = ItemCorrente.NoteGenerali;
      // Only when LicenzaUso equals "876", the total from Preconto(true) is appended to the
      // general notes. It goes on a new line when notes already exist and uses two decimals, e.g.
      // 1234.5 becomes "1234.50". A null or zero total adds nothing.
      if (InfoGlobali.LicenzaUso == "876")
      {
        var preconto = Preconto(true);
        if (!preconto.IsNullOrZero())
        {
          if (!string.IsNullOrEmpty(parametro.Valore)) parametro.Valore += Environment.NewLine;
          parametro.Valore += "Totale prenotazione al netto degli acconti: " + preconto.Value.ToString("#####0.00");
        }
            }
            listaparametri.Add(parametro);
      // Data sources are added in this order: the detail lines, then deposits, charges, discounts,
      // typologies, rooms and resources.
      var dsSorgente = new ObservableCollection<object>();
      dsSorgente.Add(ItemCorrente.ListaDettaglio);
      var listaSchedaCamere = new ObservableCollection<Schedacamere>();
      var listaSchedaTipologie = new ObservableCollection<Schedatipologie>();
      var listaSchedaAddebiti = new ObservableCollection<Schedaaddebiti>();
      var listaSchedaSconti = new ObservableCollection<Schedasconti>();
      var listaSchedaRisorse = new ObservableCollection<Schedarisorse>();
      var listaSchedaAcconti = new ObservableCollection<Schedaacconti>();
      // Popolo le liste per il report
      foreach (var itemdettaglio in ItemCorrente.ListaDettaglio)
      {
        // Each row from every collection below carries the CodiceHashDettaglio of its parent
        // detail line. Rows from all detail lines share one flat collection, so this value tells
        // which detail each row belongs to. Ordine is set only when the room is found in
        // ListaCamere.
        foreach (Prenotazionirisorse itemr in itemdettaglio.ListaCamere)
        {
          var elemento = new Schedacamere();
          elemento.CodiceHashDettaglio = itemdettaglio.CodiceHash;
          if (ListaCamere.FirstOrDefault(x => x.Id == itemr.IdRisorsa) != null) elemento.Ordine = ListaCamere.FirstOrDefault(x => x.Id == itemr.IdRisorsa).Ordine;
          elemento.CodiceRisorsa = itemr.CodiceRisorsa;
          elemento.NumeroOspiti = itemr.NumeroOspiti;
          elemento.DataInizio = itemr.DataInizio;
          elemento.DataFine = itemr.DataFine;
          elemento.Preparazione = itemr.Preparazione;
          // NuovoArrivo is set to "SI" only for a true flag. For false or null it keeps its
          // default.
          if (itemr.swNuovoArrivo.GetValueOrDefault()) elemento.NuovoArrivo = "SI";
          listaSchedaCamere.Add(elemento);
        }
        foreach (Prenotazionitipologie itemt in itemdettaglio.ListaTipologie)
        {
          var elemento = new Schedatipologie();
          elemento.CodiceHashDettaglio = itemdettaglio.CodiceHash;
          // Typology description and code are looked up by IdTipologieRisorse in
          // ListaTipologieCamere. NumeroOspiti goes through ToInt.
          elemento.DescrizioneTipologia = ListaTipologieCamere.First(x => x.Id == itemt.IdTipologieRisorse).Descrizione;
          elemento.CodiceTipologia = ListaTipologieCamere.First(x => x.Id == itemt.IdTipologieRisorse).Codice;
          elemento.Quantita = itemt.Quantita;
          elemento.NumeroOspiti = itemt.NumeroOspiti.ToInt();
          listaSchedaTipologie.Add(elemento);
        }
        foreach (var itemAddebito in itemdettaglio.ListaAddebiti)
        {
          var elemento = new Schedaaddebiti();
          elemento.CodiceHashDettaglio = itemdettaglio.CodiceHash;
          elemento.DescrizioneServizio = itemAddebito.Servizio.Descrizione;
          elemento.DataInizio = itemAddebito.DataInizio;
          elemento.DataFine = itemAddebito.DataFine;
          elemento.Periodicita = itemAddebito.Periodicita;
          elemento.TipoAddebito = itemAddebito.TipoAddebito;
          elemento.Quantita = itemAddebito.Quantita;
          elemento.Valore = itemAddebito.Valore;
          elemento.Addebito = itemAddebito.Addebito;
          listaSchedaAddebiti.Add(elemento);
        }
        foreach (var itemSconto in itemdettaglio.ListaSconti)
        {
          // The discount item on the booking is also given its parent detail hash, so this loop
          // changes ItemCorrente as well as filling the report rows.
          itemSconto.CodiceHashDettaglio = itemdettaglio.CodiceHash;
          var elemento = new Schedasconti();
          elemento.CodiceHashDettaglio = itemdettaglio.CodiceHash;
          elemento.DescrizioneSconto = itemSconto.Sconto.Descrizione;
          elemento.DataInizio = itemSconto.DataInizio;
          elemento.DataFine = itemSconto.DataFine;
          elemento.TipoAddebito = itemSconto.TipoAddebito;
          elemento.Valore = itemSconto.Valore;
          listaSchedaSconti.Add(elemento);
        }
        foreach (Prenotazionirisorse itemr in itemdettaglio.ListaRisorse)
        {
          var elemento = new Schedarisorse();
          elemento.CodiceHashDettaglio = itemdettaglio.CodiceHash;
          // The resource description is filled only when the resource is found in ListaRisorse.
          // Quantities, guest counts and adult and child prices are copied as they are.
          if (ListaRisorse.FirstOrDefault(x => x.Id == itemr.IdRisorsa) != null) elemento.DescrizioneRisorsa = ListaRisorse.FirstOrDefault(x => x.Id == itemr.IdRisorsa).Descrizione;
          elemento.QuantitaRisorsa = itemr.QuantitaRisorsa;
          elemento.NumeroOspiti = itemr.NumeroOspiti;
          elemento.DataInizio = itemr.DataInizio;
          elemento.DataFine = itemr.DataFine;
          elemento.NumeroAdulti = itemr.NumeroAdulti;
          elemento.PrezzoAdulti = itemr.PrezzoAdulti;
          elemento.NumeroBambini = itemr.NumeroBambini;
          elemento.PrezzoBambini = itemr.PrezzoBambini;
          listaSchedaRisorse.Add(elemento);
        }
      }
      foreach (var itemAcconto in ItemCorrente.ListaAcconti)
      {
        var elemento = new Schedaacconti();
        elemento.DataAcconto = itemAcconto.DataDocumento;
        elemento.TipoDocumento = itemAcconto.TipoDocumento;
        elemento.NumeroDocumento = itemAcconto.NumeroDocumento;
        elemento.Importo = itemAcconto.Importo;
        // AccontoAgenzia comes from the booking-level flag, so every deposit row gets the same
        // value: "SI" when the flag is true, otherwise the default.
        if (ItemCorrente.swAccontoAgenzia is not null && ItemCorrente.swAccontoAgenzia.GetValueOrDefault()) elemento.AccontoAgenzia = "SI";
        listaSchedaAcconti.Add(elemento);
      }
      // When no detail line has typologies, a single placeholder row with CodiceHashDettaglio 0 is
      // added, so the typology collection is never empty when passed on.
      if (listaSchedaTipologie.Count == 0) listaSchedaTipologie.Add(new Schedatipologie() { CodiceHashDettaglio = 0 });
      dsSorgente.Add(listaSchedaAcconti);
      dsSorgente.Add(listaSchedaAddebiti);
      dsSorgente.Add(listaSchedaSconti);
      dsSorgente.Add(listaSchedaTipologie);
      dsSorgente.Add(listaSchedaCamere);
      dsSorgente.Add(listaSchedaRisorse);
      // Five table names, in the same order as the charge, discount, typology, room and resource
      // sources added above.
      var listatabelle = new ObservableCollection<object>();
      listatabelle.Add("SchedaPrenotazioneAddebiti");
      listatabelle.Add("SchedaPrenotazioneSconti");
      listatabelle.Add("SchedaPrenotazioneTipologie");
      listatabelle.Add("SchedaPrenotazioneCamere");
      listatabelle.Add("SchedaPrenotazioneRisorse");
      // ElsatixRepo receives the module name, the sources, the report file, the parameters, a true
      // flag and the table names. ShowDialog keeps the call here until the window is closed.
      var stampa = new ElsatixRepo("Prenotazioni", dsSorgente, "SchedaPrenotazione.rdlc", listaparametri, true, listatabelle);
      stampa.ShowDialog();
    }
    /// <summary>
    /// Restores the booking list on the UCPrenotazioni control at the top of ListaUC. It does
    /// nothing when ListaUC is null or another control is on top.
    /// </summary>
    internal void PosizionaElenco()
    {
      if (ListaUC == null) return;
      if (ListaUC.Peek().GetType() == typeof(UCPrenotazioni))
      {
        UCPrenotazioni UC = ListaUC.Peek() as UCPrenotazioni;
        // When the first column header is not "Numero", ListaPrenotazioni is replaced by a new
        // collection sorted by DataPrenotazione, then by Progressivo, both descending. For
        // example, two bookings on the same date with progressives 12 and 15 come out as 15 first.
        if ((((System.Windows.Controls.ListView)UC.listView1).View as GridView).Columns[0].Header.ToString() != "Numero") ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>(ListaPrenotazioni.OrderByDescending(o => o.DataPrenotazione)
            .ThenByDescending(o => o.Progressivo)
            .ToList());
        // Rebinding, re-sorting and selection happen only when UltimaPrenotazione is set.
        // Otherwise the view keeps its current source.
        if (UltimaPrenotazione != null)
        {
          UC.listView1.ItemsSource = ListaPrenotazioni;
          if (!string.IsNullOrEmpty(ColonnaOrdinamento))
          {
            // The saved column and direction are applied again through Ordina, only when a sort
            // column was stored.
            UC.listView1.Ordina(ColonnaOrdinamento, TipoOrdinamento);
          }
          // The collection is read back from ItemsSource after Ordina, so the search runs on what
          // the view is bound to.
          var listap = UC.listView1.ItemsSource as ObservableCollection<Prenotazioni.Model.Prenotazioni>;
          // The row is matched by Progressivo, not by object reference. If no row matches, nothing
          // is scrolled or selected.
          var p = listap.FirstOrDefault(x => x.Progressivo == UltimaPrenotazione.Progressivo);
          if (p != null)
          {
            UC.listView1.ScrollIntoView(p);
            UC.listView1.SelectedItem = p;
          }
          // PrenotazioniAssegnazione is cleared only in this branch, after repositioning, whether
          // or not a row was found.
          PrenotazioniAssegnazione = null;
        }
      }
    }
  }
}

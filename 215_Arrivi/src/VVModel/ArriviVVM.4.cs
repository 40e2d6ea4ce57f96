/*
 * Builds and shows the arrivals reports for the day in DataArriviFiltro, choosing the layout and
 * data from TipoStampa.Codice. StampaArrivi collects data from ListaPrenotazioni, CaricaDettagli,
 * PrenotazioneCorrente or the provider. It flattens nested rooms and charges into single
 * collections and hands them, with header parameters and subreport names, to an ElsatixRepo report
 * window. OrdinaArrivi supplies the booking list in the order chosen by TipoOrdineStampa for the
 * layouts that need it. Several branches write into the shared model objects and replace
 * ListaRisorse, so those changes remain after the report closes.
 */
#nullable disable

using Main;
using Arrivi.DataAccess;
using Arrivi.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Only case "A" uses the printer arguments: with a printer name and no preview it prints
        /// numerocopie copies directly, otherwise it opens the preview. Every other layout always
        /// opens the preview dialog and ignores nomestampante, numerocopie and swanteprima.
        /// </summary>
        public void StampaArrivi(string nomestampante,short numerocopie, bool swanteprima)
        {
            // Layout "E" reads PrenotazioneCorrente directly. Without a selected booking the
            // method shows an error and returns before building anything. A code not matched by
            // any case below falls through the switch and shows nothing.
            if(TipoStampa.Codice == "E" && PrenotazioneCorrente == null)
            {
                MessageBox.Show("Selezionare una prenotazione!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Each branch assigns these shared locals afresh before use, so nothing carries over
            // from one layout to another within a call.
            ObservableCollection<object> listadatirapporto = null;
            ParametriReport par = null;
            List<ParametriReport> listaparrapporto = null;
            ObservableCollection<object> rapportiutilizzati;
            ElsatixRepo rap;

            switch (TipoStampa.Codice)
            {
                // Guests with rooms: flattens the rooms of every booking line into ListaRisorse,
                // tagging each with bridator booking Id so the report can match the subreport rows to
                // the parent booking.
                case "A":
                    // ListaRisorse is recreated on every print, so rooms from an earlier print are
                    // not added to those of this one.
                    ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
                    foreach (Model.Prenotazioni item in ListaPrenotazioni)
                    {
                        foreach (Prenotazionidettaglio itemd in item.ListaDettaglio)
                        {
                            foreach (Prenotazionirisorse itemc in itemd.ListaCamere)
                                itemc.IdPrenotazione = item.Id;
                            // Concat builds a new collection for each booking line. Rooms are
                            // sorted only within their own line, while lines and bookings keep
                            // their list order. For example, a line holding rooms with
                            // OrdineRisorsa 2 and 1 contributes them as 1, 2, after every room of
                            // the lines before it.
                            ListaRisorse = new ObservableCollection<Prenotazionirisorse>(ListaRisorse.Concat(itemd.ListaCamere.OrderBy(o => o.OrdineRisorsa).ThenBy(o => o.CodiceRisorsa)));
                            // Each requested room type is also added as a row without an assigned
                            // room. Its CodiceRisorsa combines the type code with the quantity:
                            // type code "DBL" with Quantita 3 gives "DBL (3)".
                            foreach (Prenotazionitipologie itemt in itemd.ListaTipologie)
                            {
                                Prenotazionirisorse pr = new Prenotazionirisorse();
                                pr.IdPrenotazione = item.Id;
                                var add = ListaTipologieCamere.FirstOrDefault(x => x.Id == itemt.IdTipologieRisorse);
                                pr.CodiceRisorsa = add.Codice + " (" + itemt.Quantita.ToString() + ")";
                                // NumeroOspiti on the type row is converted with the shared
                                // numeric helper rather than cast, because the room row holds an
                                // int.
                                pr.NumeroOspiti = Libreria.FunzioniNumeriche.ToInt(itemt.NumeroOspiti);
                                ListaRisorse.Add(pr);
                            }
                        }
                        // The booking date is appended to Descrizione on the booking object
                        // itself, so ListaPrenotazioni still holds the longer text after printing.
                        if (Libreria.InfoGlobali.LicenzaUso == "615")
                            item.Descrizione = item.Descrizione + " (" + item.DataPrenotazione.ToShortDateString() + ")";
                    }
                    // The first data source is the sorted booking list and the second is the flat
                    // room list. "ArriviRisorse" names the subreport that is fed from it.
                    listadatirapporto = new ObservableCollection<object>();
                    listadatirapporto.Add(OrdinaArrivi());
                    listadatirapporto.Add(ListaRisorse);
                    par = new ParametriReport();
                    par.Nome = "Intestazione";
                    par.Valore = "Elenco arrivi del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto = new List<ParametriReport>();
                    listaparrapporto.Add(par);
                    rapportiutilizzati = new ObservableCollection<object>();
                    rapportiutilizzati.Add("ArriviRisorse");
                    string nomerapporto = "Arrivi.rdlc";
                    // The same licence uses bridator own report layout, which receives the same data
                    // sources.
                    if (Libreria.InfoGlobali.LicenzaUso == "615")
                        nomerapporto = "ArriviSaline.rdlc";
                    rap = new ElsatixRepo("Arrivi", listadatirapporto, nomerapporto, listaparrapporto, true, rapportiutilizzati);
                    // With no printer name the report is always previewed. A printer name leads to
                    // direct printing only when swanteprima is false.
                    if(!string.IsNullOrEmpty(nomestampante))
                    {
                        if (swanteprima)
                        {
                            rap.ShowDialog();
                        }
                        else
                        {
                            rap.NomeStampante = nomestampante;
                            rap.NumeroCopie = numerocopie;
                            rap.StampaDiretta(false);
                        }
                    }
                    else
                    {
                        rap.ShowDialog();
                    }
                    break;
                case "D":
                    // The room and charge lists of every detail are merged into two flat
                    // collections, so the subreports receive one list each instead of one per
                    // booking.
                    ObservableCollection<DettagliPrenotazione> DettRap = CaricaDettagli();
                    ObservableCollection<DettagliAddebiti> DettAdeRap = new ObservableCollection<DettagliAddebiti>();
                    ObservableCollection<DettagliCamere> DettCamRap = new ObservableCollection<DettagliCamere>();
                    foreach (DettagliPrenotazione item in DettRap)
                    {
                        DettCamRap = new ObservableCollection<DettagliCamere>(DettCamRap.Concat(item.ListaCamere));
                        DettAdeRap = new ObservableCollection<DettagliAddebiti>(DettAdeRap.Concat(item.ListaAddebiti));
                    }
                    // Details are sorted by description only for order code "A". Any other code
                    // keeps the order returned by CaricaDettagli.
                    if (TipoOrdine.Codice == "A")
                        DettRap = new ObservableCollection<DettagliPrenotazione>(DettRap.OrderBy(o => o.DescrizionePrenotazione));
                    // Rooms and charges are re-sorted for every order code: rooms by Tipo, Ordine
                    // and CameraTipologia, charges by Tipo and then DataInizio.
                    DettCamRap = new ObservableCollection<DettagliCamere>(DettCamRap.OrderBy(o => o.Tipo).ThenBy(o => o.Ordine).ThenBy(o => o.CameraTipologia));
                    DettAdeRap = new ObservableCollection<DettagliAddebiti>(DettAdeRap.OrderBy(o => o.Tipo).ThenBy(o => o.DataInizio));
                    listadatirapporto = new ObservableCollection<object>();
                    listadatirapporto.Add(DettRap);
                    listadatirapporto.Add(DettCamRap);
                    listadatirapporto.Add(DettAdeRap);
                    listaparrapporto = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione";
                    par.Valore = "Elenco dettagli arrivi del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto.Add(par);
                    par = new ParametriReport();
                    par.Nome = "Ordinamento";
                    // The raw order code is passed to the report, which receives it as the
                    // "Ordinamento" parameter.
                    par.Valore = TipoOrdine.Codice;
                    listaparrapporto.Add(par);
                    rapportiutilizzati = new ObservableCollection<object>();
                    rapportiutilizzati.Add("ArriviDettagliCamere");
                    rapportiutilizzati.Add("ArriviDettagliAddebiti");
                    rap = new ElsatixRepo("Arrivi", listadatirapporto, "ArriviDettaglio.rdlc",listaparrapporto, true , rapportiutilizzati);
                    rap.ShowDialog();
                    break;
                case "V":
                    // Same data as layout "D" but without charges, shown with the flight-details
                    // layout and a single room subreport.
                    ObservableCollection<DettagliPrenotazione> DettRapV = CaricaDettagli();
                    ObservableCollection<DettagliCamere> DettCamRapV = new ObservableCollection<DettagliCamere>();
                    foreach (DettagliPrenotazione item in DettRapV)
                        DettCamRapV = new ObservableCollection<DettagliCamere>(DettCamRapV.Concat(item.ListaCamere));
                    if (TipoOrdine.Codice == "A")
                        DettRapV = new ObservableCollection<DettagliPrenotazione>(DettRapV.OrderBy(o => o.DescrizionePrenotazione));
                    DettCamRapV = new ObservableCollection<DettagliCamere>(DettCamRapV.OrderBy(o => o.Tipo).ThenBy(o => o.Ordine).ThenBy(o => o.CameraTipologia));
                    listadatirapporto = new ObservableCollection<object>();
                    listadatirapporto.Add(DettRapV);
                    listadatirapporto.Add(DettCamRapV);
                    listaparrapporto = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione";
                    par.Valore = "Elenco dettagli voli arrivo del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto.Add(par);
                    par = new ParametriReport();
                    par.Nome = "Ordinamento";
                    par.Valore = TipoOrdine.Codice;
                    listaparrapporto.Add(par);
                    rapportiutilizzati = new ObservableCollection<object>();
                    rapportiutilizzati.Add("ArriviCamereDettaglio");
                    rap = new ElsatixRepo("Arrivi", listadatirapporto, "ArriviDettaglioVoli.rdlc", listaparrapporto, true, rapportiutilizzati);
                    rap.ShowDialog();
                    break;
                case "B":
                    // Same data and sorting as layout "V", shown with the notes layout instead of
                    // the flights one.
                    ObservableCollection<DettagliPrenotazione> DettRapB = CaricaDettagli();
                    ObservableCollection<DettagliCamere> DettCamRapB = new ObservableCollection<DettagliCamere>();
                    foreach (DettagliPrenotazione item in DettRapB)
                        DettCamRapB = new ObservableCollection<DettagliCamere>(DettCamRapB.Concat(item.ListaCamere));
                    if (TipoOrdine.Codice == "A")
                        DettRapB = new ObservableCollection<DettagliPrenotazione>(DettRapB.OrderBy(o => o.DescrizionePrenotazione));
                    DettCamRapB = new ObservableCollection<DettagliCamere>(DettCamRapB.OrderBy(o => o.Tipo).ThenBy(o => o.Ordine).ThenBy(o => o.CameraTipologia));
                    listadatirapporto = new ObservableCollection<object>();
                    listadatirapporto.Add(DettRapB);
                    listadatirapporto.Add(DettCamRapB);
                    listaparrapporto = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione";
                    par.Valore = "Elenco dettagli arrivi con note del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto.Add(par);
                    par = new ParametriReport();
                    par.Nome = "Ordinamento";
                    par.Valore = TipoOrdine.Codice;
                    listaparrapporto.Add(par);
                    rapportiutilizzati = new ObservableCollection<object>();
                    rapportiutilizzati.Add("ArriviCamereDettaglio");
                    rap = new ElsatixRepo("Arrivi", listadatirapporto, "ArriviDettaglioNote.rdlc", listaparrapporto, true, rapportiutilizzati);
                    rap.ShowDialog();
                    break;
                case "T":
                    // Builds the same flat room list as layout "A", but without the room-type rows
                    // and without the licence-specific description.
                    ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
                    foreach (Model.Prenotazioni item in ListaPrenotazioni)
                    {
                        foreach (Prenotazionidettaglio itemd in item.ListaDettaglio)
                        {
                            // DescrizioneDettaglio is filled only while it is blank, so the first
                            // non-blank line description wins. For lines "Standard" then "Suite"
                            // it becomes "Standard". The value is written into the booking and
                            // kept for later prints.
                            if (string.IsNullOrWhiteSpace(item.DescrizioneDettaglio))
                                item.DescrizioneDettaglio = itemd.Descrizione;
                            foreach (Prenotazionirisorse itemc in itemd.ListaCamere)
                            {
                                itemc.IdPrenotazione = item.Id;
                            }
                            ListaRisorse = new ObservableCollection<Prenotazionirisorse>(ListaRisorse.Concat(itemd.ListaCamere.OrderBy(o => o.OrdineRisorsa).ThenBy(o => o.CodiceRisorsa)));
                        }
                    }
                    listadatirapporto = new ObservableCollection<object>();
                    listadatirapporto.Add(OrdinaArrivi());
                    listadatirapporto.Add(ListaRisorse);
                    par = new ParametriReport();
                    par.Nome = "Intestazione";
                    par.Valore = "Elenco arrivi con tipologia del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto = new List<ParametriReport>();
                    listaparrapporto.Add(par);
                    rapportiutilizzati = new ObservableCollection<object>();
                    rapportiutilizzati.Add("ArriviRisorse");
                    rap = new ElsatixRepo("Arrivi", listadatirapporto, "ArriviTipologia.rdlc", listaparrapporto, true, rapportiutilizzati);
                    rap.ShowDialog();
                    break;
                case "N":
                    ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
                    foreach (Model.Prenotazioni item in ListaPrenotazioni)
                    {
                        foreach (Prenotazionidettaglio itemd in item.ListaDettaglio)
                        {
                            foreach (Prenotazionirisorse itemc in itemd.ListaCamere)
                            {
                                itemc.IdPrenotazione = item.Id;
                                // A room's own preparation takes precedence over the booking's.
                                // When neither Id is set, Preparazione keeps whatever value it
                                // already had. First needs the Id to exist in
                                // ListaPreparazioneCamere and throws when it is absent.
                                if (itemc.IdPreparazioneCamera != null)
                                    itemc.Preparazione = ListaPreparazioneCamere.First(x => x.Id == itemc.IdPreparazioneCamera).Descrizione;
                                else if (item.IdPreparazioneCamera != null)
                                    itemc.Preparazione = ListaPreparazioneCamere.First(x => x.Id == item.IdPreparazioneCamera).Descrizione;
                            }
                            // Rooms are appended after their preparation text is set, so the
                            // report sees the resolved descriptions.
                            ListaRisorse = new ObservableCollection<Prenotazionirisorse>(ListaRisorse.Concat(itemd.ListaCamere.OrderBy(o => o.OrdineRisorsa).ThenBy(o => o.CodiceRisorsa)));
                        }
                    }
                    listadatirapporto = new ObservableCollection<object>();
                    listadatirapporto.Add(OrdinaArrivi());
                    listadatirapporto.Add(ListaRisorse);
                    par = new ParametriReport();
                    par.Nome = "Intestazione";
                    par.Valore = "Elenco note arrivi del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto = new List<ParametriReport>();
                    listaparrapporto.Add(par);
                    rapportiutilizzati = new ObservableCollection<object>();
                    rapportiutilizzati.Add("ArriviRisorseNote");
                    rap = new ElsatixRepo("Arrivi", listadatirapporto, "ArriviNote.rdlc", listaparrapporto, true, rapportiutilizzati);
                    rap.ShowDialog();
                    break;
                // Room list for one group (PrenotazioneCorrente, checked above): one row per
                // assigned room, with bridator booking line ordered by Id.
                case "E":
                    // One row is built per assigned room of the selected booking. Lines are taken
                    // in ascending Id and rooms in their stored order. Requested room types
                    // without a room produce no row here.
                    ObservableCollection<ElencoCamere> ListaElecenoCamere = new ObservableCollection<ElencoCamere>();
                    foreach (Prenotazionidettaglio itemd in PrenotazioneCorrente.ListaDettaglio.OrderBy(x => x.Id))
                    {
                        foreach (Prenotazionirisorse itemc in itemd.ListaCamere)
                        {
                            ElencoCamere elencocamere = new ElencoCamere();
                            elencocamere.IdDettaglio = itemd.Id;
                            // Each row repeats its line's heading: TotaleOspiti 4 and Descrizione
                            // "Doppia" give "4pax - Doppia".
                            elencocamere.DescrizioneDettaglio = itemd.TotaleOspiti.ToString() + "pax - " + itemd.Descrizione;
                            elencocamere.Camera = itemc.CodiceRisorsa;
                            elencocamere.Ordine = itemc.OrdineRisorsa;
                            elencocamere.NumeroOspiti = itemc.NumeroOspiti;
                            elencocamere.PreparazioneCamera = itemc.PreparazioneCamera;
                            ListaElecenoCamere.Add(elencocamere);
                        }
                    }
                    listaparrapporto = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Gruppo " + PrenotazioneCorrente.Descrizione;
                    listaparrapporto.Add(par);
                    par = new ParametriReport();
                    par.Nome = "Intestazione2";
                    // The second header reads like "12pax dal <start> al <end>", with both dates
                    // in the current culture's short date format.
                    par.Valore = PrenotazioneCorrente.TotaleOspiti.ToString() + "pax dal " + PrenotazioneCorrente.DataInizio.ToShortDateString() + " al " + PrenotazioneCorrente.DataFine.ToShortDateString();
                    listaparrapporto.Add(par);
                    // This overload takes the row collection directly and no subreport names,
                    // because this layout has a single data set.
                    rap = new ElsatixRepo("Arrivi", ListaElecenoCamere, "ArriviElenco.rdlc",listaparrapporto);
                    rap.ShowDialog();
                    break;
                case "R":
                    // Layout "R" reads its rows from the provider for DataArriviFiltro instead of
                    // from ListaPrenotazioni, so it does not depend on what is loaded on screen.
                    ObservableCollection<ElencoRisorse> ListaArrivirisore = provider.CaricaArriviRisorse(DataArriviFiltro);
                    listaparrapporto = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Elenco impegno risorse arrivi del giorno " + DataArriviFiltro.ToShortDateString();
                    listaparrapporto.Add(par);
                    rap = new ElsatixRepo("Arrivi", ListaArrivirisore, "ArriviImpegni.rdlc", listaparrapporto);
                    rap.ShowDialog();
                    break;
            }
        }

        /// <summary>
        /// Returns a new, sorted copy and leaves ListaPrenotazioni untouched. If the booking list
        /// or TipoOrdineStampa is null, the result is an empty collection and the report gets no
        /// bookings.
        /// </summary>
        private ObservableCollection<Model.Prenotazioni> OrdinaArrivi()
        {
            ObservableCollection<Model.Prenotazioni> ListaOrdinata = new ObservableCollection<Model.Prenotazioni>();
            if (ListaPrenotazioni != null && TipoOrdineStampa != null)
                switch (TipoOrdineStampa.Codice)
                {
                    // "C" sorts by Ordine, then Camera, then Descrizione. Because OrderBy is
                    // stable, bookings equal on all keys keep their original relative order.
                    case "C":
                        ListaOrdinata = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.OrderBy(o => o.Ordine).ThenBy(o => o.Camera).ThenBy(y => y.Descrizione));
                        break;
                    // "O" puts arrival time first and then uses the same keys as "C" to break
                    // ties.
                    case "O":
                        ListaOrdinata = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.OrderBy(y => y.OraArrivo).ThenBy(o => o.Ordine).ThenBy(o => o.Camera).ThenBy(y => y.Descrizione));
                        break;
                    // "P" sorts by DataFine, then description, then arrival time.
                    case "P":
                        ListaOrdinata = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.OrderBy(d => d.DataFine).ThenBy(y => y.Descrizione).ThenBy(y => y.OraArrivo));
                        break;
                    // Any other code, including an empty one, sorts by description and then
                    // arrival time.
                    default:
                        ListaOrdinata = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.OrderBy(y => y.Descrizione).ThenBy(y => y.OraArrivo));
                        break;
                }
            return ListaOrdinata;
        }

    }
}

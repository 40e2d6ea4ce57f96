/*
 * Builds a Cassa for one booking component. A single LINQ query over LibreriaDBContext reads the
 * component's booking, the booking's advances with their cassa and VAT rows, the booking's planned
 * charges and the component's own charges. The holder is taken from the booking, then from the
 * booking's client if one is set. Planned charges with no linked component charge become one
 * detail line per date in their period, then component charges not yet on a cassa are added, all
 * numbered by one shared counter. Line values are totalled, advances are summed and copied in, and
 * a deposit note may be set.
 */
using System;
using System.Linq;
using Libreria;
using Tblvar = Libreria.tblvar;
using Dativar = Libreria.tblvar.datipersonalizzati;
using varcst = Libreria.VariabiliCostanti;
using gvar = Libreria.InfoGlobali;
using fNum = Libreria.FunzioniNumeriche;
using LibreriaHotel;
using CassaHotel.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// Expects IdEntita to be an existing prenotazionicomponenti Id. DatiGeneraliHotel supplies
        /// the hotel-wide VAT code for hotel services and the swEsposizioneCaparra flag.
        /// </summary>
        internal void CaricaEvento(int IdEntita, Cassa cassa, LibreriaHotel.Model.Obvitix DatiGeneraliHotel)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // Navigation properties are read inside the projection, so all four groups come
                // from the database while the context is open; nothing here calls SaveChanges.
                var Riferimenti = from Tcomp in db.prenotazionicomponenti
                                  where Tcomp.Id == IdEntita
                                  select new
                                  {
                                      prenotazione = Tcomp.prenotazionidettaglio.prenotazioni,
                                      acconti = from Tacc in
                                                    Tcomp.prenotazionidettaglio.prenotazioni
                                                    .cassaacconti
                                                select new
                                                {
                                                    acconto = Tacc,
                                                    cassaacconto = Tacc.cassa,
                                                    cassaiva = Tacc.cassa.cassaiva
                                                },
                                      prenaddebiti = from Tadd in
                                                         Tcomp.prenotazionidettaglio.prenotazioniaddebiti
                                                     select new {
                                                         Id = Tadd.Id,
                                                         IdServizio = Tadd.IdServizio,
                                                         Descrizione = Tadd.articoli.Descrizione,
                                                         IdReparto = Tadd.IdReparto,
                                                         Quantita = Tadd.Quantita,
                                                         Valore = Tadd.Valore,
                                                         DataInizio = Tadd.DataInizio,
                                                         DataFine = Tadd.DataFine,
                                                         Periodicita = Tadd.Periodicita
                                                         },
                                      addebiti = from Tadd in Tcomp.addebiti
                                                 select new 
                                                 {
                                                     Id = Tadd.Id,
                                                     IdPrenotazioniAddebiti = Tadd.IdPrenotazioniAddebiti,
                                                     IdServizio = Tadd.IdServizi,
                                                     Descrizione = Tadd.articoli.Descrizione,
                                                     IdReparto = Tadd.IdReparto,
                                                     Quantita = Tadd.Quantita,
                                                     Valore = Tadd.Valore,
                                                     IdCassa = Tadd.IdCassa
                                                 },
                                  };


                // The query runs here. First throws if no component has this Id.
                var Rif = Riferimenti.First();


                cassa.IdAnagraficaIntestatario = Rif.prenotazione.IdAnagrafica;
                // The booking's anagrafica is the holder unless the client block below replaces
                // it.
                if (!FunzioniNumeriche.IsNullOrZero(Rif.prenotazione.IdAnagrafica))
                    cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(Rif.prenotazione.IdAnagrafica.Value);
                cassa.IdPrenotazioni = Rif.prenotazione.Id;
                cassa.IdCliente = Rif.prenotazione.IdClifor;
                if (!FunzioniNumeriche.IsNullOrZero(cassa.IdCliente))
                {
                    // This overrides the holder taken from the booking. If the client's
                    // IdAnagrafica is null or zero, IdAnagraficaIntestatario is overwritten but
                    // Intestatario keeps the booking's anagrafica.
                    cassa.IdAnagraficaIntestatario = db.clifor.FirstOrDefault(z => z.Id == cassa.IdCliente).IdAnagrafica;
                    if (!FunzioniNumeriche.IsNullOrZero(cassa.IdAnagraficaIntestatario))
                       cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.IdAnagraficaIntestatario.Value);
                }
                // Both lists are replaced, so any lines or advances the cassa already held are
                // dropped.
                cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                cassa.ListaAcconti = new ObservableCollection<Cassaacconti>();

                // Shared by both charge loops, so component charges are numbered after the
                // expanded booking charges, starting from 1.
                short ordine = 0;


                foreach (var itempa in Rif.prenaddebiti)
                {
                    // A planned charge that already has a component charge linked through
                    // IdPrenotazioniAddebiti is skipped. That charge is handled only by the loop
                    // over Rif.addebiti.
                    var esiste = Rif.addebiti.FirstOrDefault(z => z.IdPrenotazioniAddebiti == itempa.Id);
                    if (esiste == null)
                    {
                        var DataStart = itempa.DataInizio;
                        var DataEnd = DataStart;
                        byte DayAdd = 1;

                        // DataFine widens the range only when a periodicity is set and DataFine is
                        // after DataInizio. Otherwise the range is the single day DataInizio.
                        if (!FunzioniNumeriche.IsNullOrZero(itempa.Periodicita) && itempa.DataFine != null
                            && itempa.DataFine > itempa.DataInizio)
                        {
                            DataEnd = itempa.DataFine.Value;
                        }

                        if (!FunzioniNumeriche.IsNullOrZero(itempa.Periodicita))
                            DayAdd = itempa.Periodicita.Value;
                        // For example, DataInizio on day 1, DataFine on day 5 and Periodicita 2
                        // give lines dated days 1, 3 and 5. With no periodicity, only one line is
                        // made, on DataInizio.
                        for (DateTime data = DataStart; data <= DataEnd; data = data.AddDays(DayAdd))
                        {
                            ordine += 1;
                            Cassadettaglio cd = new Cassadettaglio();
                            cd.Ordine = ordine;
                            cd.IdServizi = itempa.IdServizio;
                            // Servizio and Reparto are looked up by Id in the provider's
                            // listaservizi and listareparti.
                            cd.Servizio = listaservizi.FirstOrDefault(z => z.Id == cd.IdServizi);
                            cd.IdReparto = itempa.IdReparto;
                            cd.Reparto = listareparti.FirstOrDefault(z => z.Id == cd.IdReparto);
                            cd.Descrizione = itempa.Descrizione;
                            cd.Quantita = itempa.Quantita;
                            cd.ValoreUnitario = itempa.Valore;
                            // Valore is quantity times unit price; for example, 3 at 20 gives 60.
                            cd.Valore = cd.Quantita * cd.ValoreUnitario;
                            Servizi serv = listaservizi.FirstOrDefault(z => z.Id == cd.IdServizi);
                            // The VAT code is chosen by VarieHotel.CodiceIvaServizio from the
                            // service's own code, its swCodiceIvaServiziAlberghieri flag and the
                            // hotel-wide code.
                            cd.CodiceIva = VarieHotel.CodiceIvaServizio(serv.CodiceIva, serv.swCodiceIvaServiziAlberghieri, DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                            // IdPrenotazioniAddebiti links every expanded line back to its planned
                            // charge.
                            cd.IdPrenotazioniAddebiti = itempa.Id;
                            cd.DataErogazione = data;
                            cassa.ListaDettaglio.Add(cd);
                        }
                    }

                }

                foreach (var itemadd in Rif.addebiti)
                {
                    // Only component charges with IdCassa null or zero become lines.
                    if (FunzioniNumeriche.IsNullOrZero(itemadd.IdCassa))
                    {
                        ordine += 1;
                        Cassadettaglio cd = new Cassadettaglio();
                        cd.Ordine = ordine;
                        cd.IdServizi = itemadd.IdServizio;
                        cd.Servizio = listaservizi.FirstOrDefault(z => z.Id == cd.IdServizi);
                        cd.IdReparto = itemadd.IdReparto;
                        cd.Reparto = listareparti.FirstOrDefault(z => z.Id == cd.IdReparto);
                        cd.Descrizione = itemadd.Descrizione;
                        cd.Quantita = itemadd.Quantita;
                        cd.ValoreUnitario = itemadd.Valore;
                        cd.Valore = cd.Quantita * cd.ValoreUnitario;
                        Servizi serv = listaservizi.FirstOrDefault(z => z.Id == cd.IdServizi);
                        cd.CodiceIva = VarieHotel.CodiceIvaServizio(serv.CodiceIva, serv.swCodiceIvaServiziAlberghieri, DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                        // The line keeps the component charge Id in IdAddebitoEvento, not in
                        // IdPrenotazioniAddebiti.
                        cd.IdAddebitoEvento = itemadd.Id;
                        cassa.ListaDettaglio.Add(cd);
                    }
                }


                // TotaleComplessivo is not reset here, so each line's Valore is added onto
                // whatever the cassa already held.
                foreach (Cassadettaglio item in cassa.ListaDettaglio)
                    cassa.TotaleComplessivo = FunzioniNumeriche.AggiungiValore(cassa.TotaleComplessivo, item.Valore);


                foreach (var item in Rif.acconti)
                {
                    // An advance whose own cassa has TipoDocumento "CP" adds to CaparraDeposito.
                    // Every other advance adds to Acconto.
                    if (item.cassaacconto.TipoDocumento == "CP")
                        cassa.CaparraDeposito = FunzioniNumeriche.AggiungiValore(cassa.CaparraDeposito, item.acconto.Importo);
                    else
                        cassa.Acconto = FunzioniNumeriche.AggiungiValore(cassa.Acconto, item.acconto.Importo);
                    Cassaacconti ca = new Cassaacconti();
                    // Property copies turn the database entities into model objects: first the
                    // advance, then its cassa, then each of that cassa's cassaiva rows into
                    // ListaIva.
                    GestioneDB.CopiaProprieta(item.acconto, ca);
                    ca.CassaAcconto = new Cassa();
                    GestioneDB.CopiaProprieta(item.cassaacconto, ca.CassaAcconto);
                    ca.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                    foreach (Libreria.Model.cassaiva civ in item.cassaacconto.cassaiva)
                    {
                        Cassaiva ciw = new Cassaiva();
                        GestioneDB.CopiaProprieta(civ, ciw);
                        ca.CassaAcconto.ListaIva.Add(ciw);
                    }
                    ca.Importo = item.acconto.Importo;
                    // Utilizzo is set equal to Importo, so each advance is applied at its full
                    // amount.
                    ca.Utilizzo = item.acconto.Importo;
                    cassa.ListaAcconti.Add(ca);
                }
                // The note is written for the three listed LicenzaUso values, or when
                // swEsposizioneCaparra is true. In both cases it is written only if
                // CaparraDeposito is not null, and it shows the amount through ToString.
                if ((gvar.LicenzaUso == "335" || gvar.LicenzaUso == "843" || gvar.LicenzaUso=="859" 
                    || DatiGeneraliHotel.swEsposizioneCaparra==true) && cassa.CaparraDeposito != null)
                    cassa.Note = "A detrarre caparra per " + cassa.CaparraDeposito.ToString() + " Euro";
            }
        }
    }
}

/*
 * Builds the list of active charge cards for a working date, optionally limited to one booking
 * component. One query loads every card with state "A", along with its guest record, booking
 * structure and description, "ID" cash documents, charges and room assignments. The loop then maps
 * each row to a Carteaddebito, filling in the holder, structure, type label, residual credit,
 * current room and start and end times. The result comes back sorted by Codice. It reads
 * listastrutture, a field shared by the partial class, to resolve structure names.
 */
using Libreria;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static AnagraficaNavigation.Utility;
using Libreria.DataContext;
using CarteAddebito.Model;
using Controlli;

namespace CarteAddebito.DataAccess
{
    public partial class CarteAddebitoProvider
    {

        /// <summary>
        /// A null destinatario returns cards for all components, and datalavoro only decides which
        /// room is reported.
        /// </summary>
        internal ObservableCollection<Carteaddebito> CaricaCarteAttive(DateTime datalavoro, Destinatari destinatario)
        {
            ObservableCollection<Carteaddebito> ret = new ObservableCollection<Carteaddebito>();

            using (var dc = new LibreriaDBContext())
            {


                // The destinatario filter runs in memory after this query, so every active card is
                // loaded with bridator credits, charges and rooms even for a single guest.
                var t = dc.carteaddebito.Where(Tcard => Tcard.Stato == "A")
                    .Select(Tcard => new
                    {
                        carta = Tcard,
                        idcomponente = Tcard.prenotazionicomponenti.Id,
                        anagrafica = Tcard.prenotazionicomponenti.anagrafica,
                        idstruttura = Tcard.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva,
                        descrizioneprenotazione = Tcard.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Descrizione,
                        crediti = dc.cassa.Where(Tcassa => Tcassa.IdCarta == Tcard.Id && Tcassa.TipoDocumento == "ID").Select(Tcassa => new { totaledocumento = Tcassa.TotaleDocumento }).ToList(),
                        utilizziaddebito = dc.addebiti.Where(Tadd => Tadd.IdCarteAddebito == Tcard.Id).Select(Tadd => new { idcassa = Tadd.IdCassa, valore = Tadd.Valore, sconto = Tadd.Sconto, quantita = Tadd.Quantita }).ToList(),
                        risorse = Tcard.prenotazionicomponenti.prenotazionicomponentirisorse.Select(Tpcr => new { datainizio = Tpcr.prenotazionirisorse.DataInizio, datafine = Tpcr.prenotazionirisorse.DataFine, codicerisorsa = Tpcr.prenotazionirisorse.risorse.Codice }).ToList(),

                    }).ToList();

                foreach (var item in t)
                {
                    if (destinatario !=null) {
                            // The match is on the booking component Id, not on the guest record.
                            if (item.idcomponente != destinatario.Id) continue;
                    }
                        Carteaddebito crg = new Carteaddebito();
                    GestioneDB.CopiaProprieta<Libreria.Model.carteaddebito, Carteaddebito>(item.carta, crg);

                    // Without a guest record, the booking description stands in as the holder
                    // name.
                    if (item.anagrafica != null) crg.Titolare = item.anagrafica.RagionprineVane;
                    else crg.Titolare = item.descrizioneprenotazione;

                    // First throws if the card's structure is not in listastrutture, and the next
                    // line throws if the booking has no structure id.
                    crg.Struttura = listastrutture.First(x => x.Id == item.idstruttura).Descrizione;
                    crg.IdStruttura = item.idstruttura.Value;
                    crg.DescrizioneTipo = item.carta.Tipo == "P" ? "PREPAGATA" : "ADDEBITO";

                    if (item.crediti != null)
                    {
                        foreach (var ic in item.crediti)
                        {
                            crg.CreditoResiduo += FunzioniNumeriche.ToDecimal(ic.totaledocumento);
                        }
                        foreach (var ia in item.utilizziaddebito)
                        {
                            // Prepaid cards lose every charge, while other cards lose only charges
                            // not yet tied to a cash document. For example, a credit of 100 and a
                            // prepaid charge with valore 12, sconto 2 and quantita 3 leaves 100 -
                            // 10*3 = 70.
                            if (crg.Tipo == "P" || !ia.idcassa.HasValue) crg.CreditoResiduo-=(ia.valore-ia.sconto)*ia.quantita;
                        }
                    }

                    if (item.risorse.Count() > 0)
                    {
                        // A null start or end date leaves that side of the range open, and the
                        // first assignment covering datalavoro wins.
                        var camera = item.risorse.Where(x => (x.datainizio == null || x.datainizio <= datalavoro) && (x.datafine == null || x.datafine >= datalavoro)).FirstOrDefault();
                        if (camera != null) crg.Camera = camera.codicerisorsa;
                    }

                    // Keeps the first five characters of the text form, such as 08:30 from
                    // 08:30:00.
                    if (!FunzioniNumeriche.IsNullOrZero(item.carta.OraInizio)) crg.DescrizioneOraInizio = item.carta.OraInizio.ToString().Substring(0, 5);
                    if (!FunzioniNumeriche.IsNullOrZero(item.carta.OraFine)) crg.DescrizioneOraFine = item.carta.OraFine.ToString().Substring(0, 5);


                    ret.Add(crg);
                }
            }


            // Sorting happens once, after all cards are built and filtered.
            ObservableCollection<Carteaddebito> result = new ObservableCollection<Carteaddebito>(ret.OrderBy(o => o.Codice));
            return result;
        }

    }
}

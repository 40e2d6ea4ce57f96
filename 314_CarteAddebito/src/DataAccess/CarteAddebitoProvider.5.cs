/*
 * Builds a report of card cash movements within a date range. One query joins each cash record
 * that has a card to that card, and loads the card's booking component, holder record, booking
 * detail, booking and linked resources. Each row is copied into a new CarteCassa pair and filled
 * with holder name, facility, type label and room code. The list is then sorted by card code,
 * document type and document number.
 */
using CarteAddebito.Model;
using CarteAddebito.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
namespace CarteAddebito.DataAccess
{
    public partial class CarteAddebitoProvider
    {
        internal ObservableCollection<CarteCassa> CaricaCarteRendicontoCassa(DateTime dataInizio, DateTime dataFine)
        {
            ObservableCollection<CarteCassa> lista = new ObservableCollection<CarteCassa>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only cash rows of type "ID" or "RD" with a document date inside both bounds,
                // inclusive, are kept; the inner join drops rows whose card id matches no card.
                var parz = (from Tcassa in db.cassa
                            join Tcard in db.carteaddebito
                            on Tcassa.IdCarta equals Tcard.Id
                            where Tcassa.IdCarta != null
                            where Tcassa.DataDocumento >= dataInizio && Tcassa.DataDocumento <= dataFine && (Tcassa.TipoDocumento == "ID" || Tcassa.TipoDocumento == "RD")

                            select new
                            {
                                cassa = Tcassa,
                                carta = Tcard,
                                componente = Tcard.prenotazionicomponenti,
                                anagrafica = Tcard.prenotazionicomponenti.anagrafica,
                                prenotazionedettaglio = Tcard.prenotazionicomponenti.prenotazionidettaglio,
                                prenotazione = Tcard.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                                risorse = Tcard.prenotazionicomponenti.prenotazionicomponentirisorse.Select(Tpcr => new { prerisorsa = Tpcr.prenotazionirisorse, risorsa = Tpcr.prenotazionirisorse.risorse })
                            }
                 ).ToList();

                foreach (var item in parz)
                {
                    var carta = new CarteCassa();
                    carta.Carta = new Carteaddebito();
                    GestioneDB.CopiaProprieta(item.carta, carta.Carta);
                    // When the component has no registry record, the booking description serves as
                    // holder name.
                    if (item.anagrafica != null)
                        carta.Carta.Titolare = item.anagrafica.RagionprineVane;
                    else
                        carta.Carta.Titolare = item.prenotazione.Descrizione;
                    // First throws if listastrutture has no facility with the booking's id, and
                    // Value throws if that id is null.
                    carta.Carta.Struttura = listastrutture.First(ht => ht.Id == item.prenotazione.IdStrutturaRicettiva).Descrizione;
                    carta.Carta.IdStruttura = item.prenotazione.IdStrutturaRicettiva.Value;
                    // Any type other than "P", including null, is labelled ADDEBITO.
                    carta.Carta.DescrizioneTipo = item.carta.Tipo == "P" ? "PREPAGATA" : "ADDEBITO";
                    if (item.risorse.Count() != 0)
                    {
                        // The first resource whose stay overlaps the range gives the room: a stay
                        // 5–10 against range 8–20 overlaps, since 5 <= 20 and 10 >= 8.
                        var rispost = item.risorse.Where(hu => hu.prerisorsa.Dal <= dataFine && hu.prerisorsa.Al >= dataInizio).FirstOrDefault();
                        if (rispost != null) carta.Carta.Camera = rispost.risorsa.Codice;
                    }

                    carta.Cassa = new Cassa();
                    GestioneDB.CopiaProprieta(item.cassa, carta.Cassa);
                    lista.Add(carta);

                }



            }
            // Sorting runs in memory on the copied objects, after the context is disposed.
            ObservableCollection<CarteCassa> listaOrdinata =
                new ObservableCollection<CarteCassa>(lista.OrderBy(x => x.Carta.Codice).ThenBy(x => x.Cassa.TipoDocumento).ThenBy(x => x.Cassa.NumeroDocumento));
            return listaOrdinata;
        }
    }
}

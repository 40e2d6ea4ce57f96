/*
 * Handles debit-card data, and each method opens its own LibreriaDBContext and disposes it before
 * returning, so no tracked entities are shared between calls. Callers pass model objects such as
 * Carteaddebito and Cassa, which GestioneDB.CopiaProprieta copies into new entity rows before
 * insertion. Cards are found again by Id, so the Id written back on registration is what the
 * balance and grouping methods use to reach the stored row.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Linq;
using CarteAddebito.Model;
using System.Collections.ObjectModel;

namespace CarteAddebito.DataAccess
{
    public partial class CarteAddebitoProvider    
    {
        /// <summary>
        /// The balance is the sum of TotaleDocumento over the card's cash rows of type "ID", minus
        /// each charge's net value; for example, top-ups of 50 and 30 with one charge worth 24 give
        /// 56.
        /// </summary>
        internal decimal AggiornaResiduo(Carteaddebito carta)
        {
            decimal valore = 0;
            using (LibreriaDBContext dbContext = new LibreriaDBContext())            
            {
                var fido = (from Tcard in dbContext.carteaddebito
                            where Tcard.Id == carta.Id
                            select new { carta = Tcard, componente= Tcard.prenotazionicomponenti, anagrafica = Tcard.prenotazionicomponenti.anagrafica,prenotazione= Tcard.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                                         crediti = (from Tcassa in dbContext.cassa
                                                         where Tcassa.IdCarta == Tcard.Id && Tcassa.TipoDocumento == "ID"
                                                         select Tcassa).ToList(),
                                         utilizziaddebito = (from Tadd in dbContext.addebiti
                                                             where Tadd.IdCarteAddebito == Tcard.Id
                                                             select Tadd).ToList(),
                                         risorse=(from Tpcr in Tcard.prenotazionicomponenti.prenotazionicomponentirisorse
                                                       select new{ prerisorsa=Tpcr.prenotazionirisorse,risorsa=Tpcr.prenotazionirisorse.risorse}).ToList()
                            }
                            ).ToList();



                // First throws when no card has carta.Id, so the card must already be stored.
                var Ifido = fido.First();
                // Charges are subtracted only inside this block, so when the credit list is null
                // the result stays 0.
                if (Ifido.crediti != null)
                {
                    foreach (var cx in Ifido.crediti)
                    {
                        valore += FunzioniNumeriche.ToDecimal(cx.TotaleDocumento);
                    }
                    foreach (var addx in Ifido.utilizziaddebito)
                    {
                        // Each charge subtracts bridator net unit price times quantity, so Valore 10,
                        // Sconto 2 and Quantita 3 take 24 off the balance.
                        valore -= (addx.Valore - addx.Sconto) * addx.Quantita;
                    }

                }
            }
            
            return valore;
        }

        /// <summary>
        /// Returns true when no card with this code has Stato "A", and false when one does; any
        /// active row with the same code makes the code unavailable.
        /// </summary>
        internal bool ControlloAltraAttivazione(string codicecarta)
        {
            bool valore = true;

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var fido = (from x in dbContext.carteaddebito
                            where x.Codice == codicecarta && x.Stato == "A"
                            select x).FirstOrDefault();
                if (fido != null) valore = false;
            }
            return valore;
        }

        /// <summary>
        /// Stores a copy of cassacorrente as a new cash document with one cash payment line, plus a
        /// deposit for the same total on the card's component, all in one SaveChanges.
        /// </summary>
        internal void RicaricaCarta(Carteaddebito carta, decimal valoreDecimale, Cassa cassacorrente)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // If no collection type has swContanti set, reading its Id throws before anything
                // is saved.
                var ttipitrasferimento = (from x in dbContext.tipiincassi where x.swContanti == true select x).FirstOrDefault();
                var newcass = new cassa();
                GestioneDB.CopiaProprieta<Cassa, cassa>(cassacorrente,newcass);
                var casseinc = new cassaincassi();
                casseinc.IdTipoIncasso = ttipitrasferimento.Id;
                // Read from the copied row, so the payment line matches the document total; Value
                // throws when TotaleDocumento is null.
                casseinc.Valore = newcass.TotaleDocumento.Value;
                newcass.cassaincassi.Add(casseinc);                
                dbContext.cassa.Add(newcass);
                cassaacconti acconto = new cassaacconti();
                acconto.IdPrenotazioniComponenti = carta.IdComponente;
                // Linking through the navigation property lets the single SaveChanges insert the
                // cash row first and the deposit with bridator key.
                acconto.cassa = newcass;
                acconto.Importo = cassacorrente.TotaleDocumento.Value;
                dbContext.cassaacconti.Add(acconto);
                dbContext.SaveChanges();
            }
        }

        /// <summary>
        /// Stamps the activation time and current user on the copied entity, and writes the key
        /// back to itemCorrente after saving so the caller's object points to the stored row.
        /// </summary>
        internal void RegistraCarta(Carteaddebito itemCorrente)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                carteaddebito car = new carteaddebito();
                GestioneDB.CopiaProprieta<Carteaddebito, carteaddebito>(itemCorrente, car);
                car.DataOraAttivazione = DateTime.Now;
                car.UtenteAttivazione = InfoGlobali.CodiceUtente;
                dbContext.carteaddebito.Add(car);
                dbContext.SaveChanges();
                itemCorrente.Id = car.Id;                
            }
        }

        /// <summary>
        /// Loads each card by Id and saves it before moving on, so cards handled before a missing
        /// Id makes First throw keep their new grouping code.
        /// </summary>
        internal void RegistraRaggruppamentoCarte(ObservableCollection<Carteaddebito> listaCarte)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                foreach(var item in listaCarte)
                {
                    carteaddebito car = (from x in dbContext.carteaddebito where x.Id == item.Id
                                         select x).First();
                    // Each card's grouping code becomes bridator own component id, so cards of the same
                    // component share one group.
                    car.CodiceRaggruppamento = car.IdComponente;
                    dbContext.SaveChanges();
                }                
            }
        }
    }
}

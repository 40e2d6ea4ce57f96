/*
 * Three actions of the table-ordering screen share the state in ParametriGestioneCorrente, the
 * list ListaComandeTutte and the data provider. One action prints a header-only "SEGUE" ticket for
 * an order to the right kitchen printer. Another deletes the current order after the user
 * confirms. The third builds or reloads the cash document (Cassa) for the bill, totals its lines,
 * applies the percentage discount and opens the bill view. Both the "SEGUE" and delete actions
 * finish by calling Esci, with different codes.
 */
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Controlli;
using Libreria;
using GestioneAnagrafica.Model;
using System.Windows.Media.Animation;
using System.Runtime;
using GestioneAnagrafica.DataAccess;
using LibreriaModelStampe.Model;
using LibreriaStampe;


namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM:ZENRELORModel
    {

        /// <summary>
        /// Looks up the order line by id, picks a COMANDA printer for it, queues one ticket per
        /// printer name and prints them. It then clears the ordered items and leaves with code 2.
        /// </summary>
        private void TavoliOrdinazioneSegue(Int32 id)
        {
            // Both record and recordsr are dereferenced without a null check, so id must exist in
            // ListaComandeTutte and bridator service must appear in ListaServiziReparti.
            GestionePuntiAddebito.Model.Addebiti record = ListaComandeTutte.FirstOrDefault(z => z.Id == id);
            // The order number is stored in the shared parameters; Comanda must have a value or
            // .Value throws.
            ParametriGestioneCorrente.NumeroComanda = record.Comanda.Value;
            ServiziReparti recordsr = ListaServiziReparti.FirstOrDefault(z => z.IdServizio == record.IdServizi);

            // Only printer roles with Tipo "COMANDA" are candidates, so other printer roles are
            // never chosen here.
            ObservableCollection<StampantiRuoli> ListaST = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(z => z.Tipo == "COMANDA"));
            Dictionary<String, ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante>> ListaDizionario = new Dictionary<string, ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante>>();

            // Printer choice goes from generic to specific: a printer for the exact article, else
            // one for bridator goods group, both with no resource set.
            StampantiRuoli rec = ListaST.FirstOrDefault(z => z.IdArticolo == record.IdServizi && z.IdRisorsa == null);
            if (rec == null) rec = ListaST.FirstOrDefault(z => z.IdGruppoMerceologico == recordsr.IdGrupppoMerceologico && z.IdRisorsa == null);
            // A printer tied to the current resource and the same goods group overrides the
            // generic choice, so a dining room can send bridator tickets to bridator own kitchen.
            if (ListaST.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == recordsr.IdGrupppoMerceologico) != null) rec = ListaST.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == recordsr.IdGrupppoMerceologico);
            // If no printer matches, nothing is printed, but the ordered list is still cleared and
            // Esci(2) still runs.
            if (rec != null)
            {
                ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante> Lista=new ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante>();

                // The ticket carries no lines of bridator own; the header reads like "12 SEGUE", with
                // the order number followed by the word.
                LibreriaModelStampe.Model.ComandaRistorante recc = PreparaRecordComandaRistorante(rec.NomeStampante);
                recc.Info = string.Empty;
                recc.Intestazione2 = record.Comanda.ToString() + " SEGUE";
                recc.Intestazione3 = string.Empty;
                Lista.Add(recc);

                // Tickets are grouped by printer name. If that name already has a list, the new
                // ticket's detail lines are appended to the first ticket already queued, and the
                // list is removed and added back under the same key.
                if (!ListaDizionario.ContainsKey(rec.NomeStampante)) ListaDizionario.Add(rec.NomeStampante,  Lista);
                else
                {
                    ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante> recuni = ListaDizionario[rec.NomeStampante];
                    ListaDizionario.Remove(rec.NomeStampante);
                    foreach (LibreriaModelStampe.Model.ComandaRistorante daElaborare in Lista)
                    {
                        foreach(LibreriaModelStampe.Model.ComandaRistoranteDettaglio ripeti in daElaborare.ComandaRistoranteDettaglio)
                        {
                            recuni.FirstOrDefault().ComandaRistoranteDettaglio.Add(ripeti);
                        }
                    }
                    ListaDizionario.Add(rec.NomeStampante, recuni);
                    
                }

                }
            // Each printer's ticket list is passed, together with this view-model, to
            // ControlloPersonalizzazioni.RichiamoMetodo under the names "Hotel.ComandaRistorante"
            // and "StampaDocumento".
            foreach (KeyValuePair<String,ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante>> k in ListaDizionario)
            {
                ControlloPersonalizzazioni.RichiamoMetodo(this, k.Value, "Hotel.ComandaRistorante", "StampaDocumento");
            }
                
            


            // The current item and the ordered list are reset only after printing, because
            // printing reads nothing from them.
            OrdinatoCorrente = null;
            ListaOrdinato.Clear();


            Esci(2);
        }


        /// <summary>
        /// Deletion is enabled only while the restaurant choice is ModificaOrdinazioni.
        /// </summary>
        private bool CanTavoliOrdinazioneCancella()
        {
            return ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.ModificaOrdinazioni;
        }


        private void TavoliOrdinazioneCancella()
        {
            // The default button is No, so pressing Enter or answering No leaves everything
            // untouched.
            if (MessageBox.Show("Confermi la cancellazione della comanda?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // For a point of type "P", both the voucher and the point-management record are
            // deleted. For any other type, only the order is deleted.
            if (ParametriGestioneCorrente.PuntoAddebitoCorrente.Tipo == "P")
            {
                provider.CancellaBuono(ParametriGestioneCorrente);
                provider.CancellaGestionePuntiAddebito(ParametriGestioneCorrente);
            }
            else provider.CancellaComanda(ParametriGestioneCorrente);
            Esci(1);
        }



        /// <summary>
        /// Builds the bill's Cassa in ParametriGestioneCorrente from the current orders and then
        /// shows UCGestionePuntiAddebitoTavoliConto. In Conto mode a new receipt is created; in any
        /// other mode the saved document is loaded.
        /// </summary>
        private void Conto()
        {
            // VAT codes and payment types load once and are kept, while the orders are reloaded on
            // every call.
            if (ListaCodiciIva == null) ListaCodiciIva = provider.CaricaListaCodiciIva();
            if (ListaTipiIncassi == null) ListaTipiIncassi = provider.CaricaTipiIncasso();
            ListaComandeTutte = provider.CaricaComande(ParametriGestioneCorrente);
            Tabelle recc;
            if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.Conto)
            {

                ParametriGestioneCorrente.CassaCorrente = new Cassa();
                ParametriGestioneCorrente.IsOpenPopupTipoDocumento = false;
                ParametriGestioneCorrente.CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
                ParametriGestioneCorrente.CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
                ParametriGestioneCorrente.CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
                ParametriGestioneCorrente.CassaCorrente.DataDocumento = ParametriGestioneCorrente.DataLavoro;
                // With midnight closing enabled, a working day that has passed into the next
                // calendar day moves the document date forward one day. For example, with working
                // day N and today N+1, the date becomes N+1.
                if (ParametriGestioneCorrente.DGRistoCorrente.swChiusuraMezzanotte == true)
                {
                    if (DateTime.Now.Date > ParametriGestioneCorrente.CassaCorrente.DataDocumento) ParametriGestioneCorrente.CassaCorrente.DataDocumento = ParametriGestioneCorrente.CassaCorrente.DataDocumento.AddDays(1);
                }
                ParametriGestioneCorrente.CassaCorrente.TipoDocumento = "RF";
                ParametriGestioneCorrente.CassaCorrente.DescrizioneTipoDocumento = "RICEVUTA FISCALE";
                if (!ParametriGestioneCorrente.RisorsaCorrente.Sezionale.IsNullOrZero()) ParametriGestioneCorrente.CassaCorrente.Sezionale = (byte)ParametriGestioneCorrente.RisorsaCorrente.Sezionale.Value;
                if (!ParametriGestioneCorrente.RisorsaCorrente.Cassa.IsNullOrZero()) ParametriGestioneCorrente.CassaCorrente.NumeroCassa = (byte)ParametriGestioneCorrente.RisorsaCorrente.Cassa.Value;
                // When neither the resource nor the document supplies a value, the section falls
                // back to 1. The till number falls back to the global till number, or to 1 if that
                // is null.
                if (ParametriGestioneCorrente.CassaCorrente.Sezionale.IsNullOrZero()) ParametriGestioneCorrente.CassaCorrente.Sezionale = 1;
                if (ParametriGestioneCorrente.CassaCorrente.NumeroCassa.IsNullOrZero()) ParametriGestioneCorrente.CassaCorrente.NumeroCassa = Libreria.InfoGlobali.NumeroCassa == null ? (byte)1 : Libreria.InfoGlobali.NumeroCassa.Value;
                ParametriGestioneCorrente.CassaCorrente.IdStrutturaRicettiva = ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id;
                ParametriGestioneCorrente.CassaCorrente.TipoCalcolo = "D";
                ParametriGestioneCorrente.CassaCorrente.Provenienza = "R";
                ParametriGestioneCorrente.CassaCorrente.Addebito = "C";
            }
            else
            {
                provider.CaricaConto(ParametriGestioneCorrente);
                // The document type code must exist in ListaTipiDocumenti, because recc is
                // dereferenced without a check.
                recc = ListaTipiDocumenti.FirstOrDefault(z => z.Codice == ParametriGestioneCorrente.CassaCorrente.TipoDocumento);
                ParametriGestioneCorrente.CassaCorrente.DescrizioneTipoDocumento = recc.Descrizione;
            }
            // Totals are reset before the loop so that repeated calls do not add to the previous
            // sums.
            ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo = default(System.Decimal);
            ParametriGestioneCorrente.CassaCorrente.TotalePortate = default(System.Decimal);
            ParametriGestioneCorrente.CassaCorrente.swScontoEvidenziato = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato;
            ParametriGestioneCorrente.CassaCorrente.ListaAddebiti = new ObservableCollection<Addebiti>();
            foreach (GestionePuntiAddebito.Model.Addebiti record in ListaComandeTutte)
            {
                // Only lines with a non-zero quantity and value count toward the total; for
                // example, 2 × 8.00 adds 16.00.
                if (!record.Quantita.IsNullOrZero() && !record.Valore.IsNullOrZero())
                {
                    ParametriGestioneCorrente.CassaCorrente.TotalePortate += (record.Quantita * record.Valore);
                }
                // TotaleComplessivo is overwritten on every pass, so after the loop it equals
                // TotalePortate.
                ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo = ParametriGestioneCorrente.CassaCorrente.TotalePortate;
                if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale.IsNullOrZero() && !record.Valore.IsNullOrZero() && !record.Quantita.IsNullOrZero())
                {
                    // The discount applies per unit and is not multiplied by the quantity; for
                    // example, a value of 12.50 at 10% gives 1.25, rounded to 2 decimals.
                    record.Sconto = Math.Round(record.Valore * ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale.Value / 100, 2);
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato) record.ScontoEvidenziato = record.Sconto;
                }
                // A non-empty print description replaces the shown description before the line is
                // added to the bill.
                if (!string.IsNullOrEmpty(record.DescrizioneServizioPerStampa)) record.DescrizioneServizio = record.DescrizioneServizioPerStampa;
                ParametriGestioneCorrente.CassaCorrente.ListaAddebiti.Add(record);

            }
            ParametriGestioneCorrente.CassaCorrente.CopertiImportoUnitario = ParametriGestioneCorrente.RisorsaCorrente.ImportoCoperto;
            ParametriGestioneCorrente.CassaCorrente.CopertiNumero = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti;
            ParametriGestioneCorrente.CassaCorrente.ServizioPercentuale = ParametriGestioneCorrente.RisorsaCorrente.PercentualeServizio;
            // For licence code "271" with no room guest attached, the service percentage is set to
            // zero.
            if (Libreria.InfoGlobali.LicenzaUso == "271" && ParametriGestioneCorrente.OspiteCamera == null) ParametriGestioneCorrente.CassaCorrente.ServizioPercentuale = default(System.Decimal);
            ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale;

            // In Conto mode, a single payment row is pre-filled with the first payment type
            // flagged as cash. If no type is flagged, no row is added.
            if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.Conto)
            {
                Tipiincassi rec = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
                if (rec != null)
                {
                    Cassaincassi record = new Cassaincassi();
                    record.IdTipoIncasso = rec.Id;
                    record.Descrizione = rec.Descrizione;
                    record.Valore = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.Value;
                    ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(record);
                }
            }
            // The net amount to pay is taken from TotaleDocumento, which is computed on Cassa and
            // not in this method.
            ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.TotaleDocumento;

            // When a customer is linked and found, it becomes the document holder. The city is
            // resolved from the legal-address cadastral code, and VerificaAcconti then runs on
            // that holder.
            if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdAnagrafica.IsNullOrZero())
            {
                Anagrafica recAnagrafica = provider.CaricaAnagrafica(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdAnagrafica.Value);
                if (recAnagrafica != null)
                {
                    ParametriGestioneCorrente.CassaCorrente.Intestatario = recAnagrafica;
                    Comuni recComuni = RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == ParametriGestioneCorrente.CassaCorrente.Intestatario.ComuneLegale);
                    if (recComuni != null) ParametriGestioneCorrente.CassaCorrenteIntestatarioCitta = recComuni.Descrizione;
                    ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario = ParametriGestioneCorrente.CassaCorrente.Intestatario.Id;

                    VerificaAcconti();
                }
            }
            // The bill view opens in every mode, whether or not a customer was found.
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliConto>(ListaUC, this);
        }

    }
}

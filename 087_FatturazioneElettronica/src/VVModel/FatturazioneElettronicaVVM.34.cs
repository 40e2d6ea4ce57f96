/*
 * Builds the general-data header and the line details of an electronic invoice body from a hotel
 * cash movement. TestataDocumentoHotel has two overloads, one for the ClasseFE122 types and one
 * for the ClasseFE123 types, with the same logic. Each fills body slot 0 from the movement and
 * from the class members DatiFe, CliforFE and AziendaCorrente. CorpoHotel then adds discount,
 * tourist tax and deposit rows to the movement's own detail list, and turns each kept row into a
 * DettaglioLinee entry with VAT removed from the unit price. CorpoHotel reads the document date
 * that the header step writes, so the ClasseFE122 header must be built first on the same object.
 */
using System;
using System.Collections.Generic;

using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Controlli;
using System.Net.Mail;
using static System.Collections.Specialized.BitVector32;



using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.Model;
using FatturazioneElettronica;
using System.Windows.Forms;
using LibreriaHotel.DataAccess;

using LibreriaMagazzino.Model;
using LibreriaWS;
using GestioneAnagrafica.DataAccess;



namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Replaces body slot 0 with a new body, so fe.FatturaElettronicaBody must already be an
        /// array with at least one element. Any data already in that slot is lost, which is why
        /// this runs before CorpoHotel fills the line details.
        /// </summary>
        private void TestataDocumentoHotel(FatturaElettronicaType fe, LibreriaHotel.Model.Cassa movimento)
        {
            fe.FatturaElettronicaBody[0] = new FatturaElettronicaBodyType();

            // Dati Generali
            fe.FatturaElettronicaBody[0].DatiGenerali = new DatiGeneraliType();

            // Fills the document type, currency, date, number, stamp duty, Art73 flag, SAL
            // reference and main-invoice reference, in that order.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new DatiGeneraliDocumentoType();
            
                 // An explicit CodiceAutoFattura overrides the type rule below. Enum.Parse needs
                 // the string to match a TipoDocumentoType member name exactly, or it throws an
                 // ArgumentException.
                 if (DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura))
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (TipoDocumentoType)Enum.Parse(typeof(TipoDocumentoType), DatiFe.CodiceAutoFattura);
                }
                else
                {
                      // Only movements of type "FT" can become TD01 or TD27. Any other movement
                      // type, credit notes included, becomes TD04.
                      if (movimento.TipoDocumento == "FT")
                      {
                          // TD27 is chosen only when the customer has a VAT number and it equals
                          // the company's own. An empty customer VAT number or a different one
                          // gives TD01.
                          if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.PartitaIva) || AziendaCorrente.DatiAnagrafici.PartitaIva != CliforFE.DatiAnagrafici.PartitaIva)
                              fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = TipoDocumentoType.TD01;
                          else
                              fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = TipoDocumentoType.TD27;
                      }
                      else
                          fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = TipoDocumentoType.TD04;
                 }
             

            // The currency is always fixed to EUR, whatever the movement holds.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = movimento.DataDocumento;


            // Starts empty only because FormaNumeroDocumentoFE takes it by ref.
            string vNumDoc = string.Empty;

            // vNumDoc is required by the ref signature; bridator value is not used afterwards.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = LibreriaHotel.VarieHotel.FormaNumeroDocumentoFE(movimento.IdStrutturaRicettiva, movimento.NumeroDocumento, movimento.Sezionale, ref vNumDoc);

            // The stamp block is written only for a non-null, non-zero ImportoBollo.
            // ImportoBolloSpecified must be true, or the XML serializer leaves the amount out.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.ImportoBollo))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo = new DatiBolloType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = BolloVirtualeType.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = DatiFe.ImportoBollo.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBolloSpecified = true;
            }

            // Art73
            if (DatiFe.swArt73.GetValueOrDefault())
            {
                // Art73Specified has to be set next to Art73 so the serializer writes the value. A
                // null swArt73 counts as false.
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73 = Art73Type.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73Specified = true;
            }


            // A single DatiSAL entry is created, and its phase is the numeric reference turned
            // into text.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.RiferimentoSal))
            {

                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL = new DatiSALType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0] = new DatiSALType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0].RiferimentoFase = DatiFe.RiferimentoSal.Value.ToString();
            }

           
            
            // The main-invoice reference is added only when both its date and its number are
            // present. If either is missing, the block is left out completely.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.DataFatturaPrincipale) && !string.IsNullOrEmpty(DatiFe.NumeroFatturaPrincipale))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale = new FatturaPrincipaleType();
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.DataFatturaPrincipale = DatiFe.DataFatturaPrincipale.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.NumeroFatturaPrincipale = DatiFe.NumeroFatturaPrincipale;
            }
        }
        /// <summary>
        /// Same steps as the overload above, built on the ClasseFE123 types. A change to the type
        /// rule or to any block must be made in both overloads to keep their output the same.
        /// </summary>
        private void TestataDocumentoHotel(ClasseFE123.FatturaElettronicaType fe, LibreriaHotel.Model.Cassa movimento)
        {
            fe.FatturaElettronicaBody[0] = new ClasseFE123.FatturaElettronicaBodyType();

            // Dati Generali
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE123.DatiGeneraliType();

            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE123.DatiGeneraliDocumentoType();

            // Same override as in the other overload. The string must match a
            // ClasseFE123.TipoDocumentoType member name.
            if (DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE123.TipoDocumentoType)Enum.Parse(typeof(ClasseFE123.TipoDocumentoType), DatiFe.CodiceAutoFattura);
            }
            else
            {
                if (movimento.TipoDocumento == "FT")
                {
                    if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.PartitaIva) || AziendaCorrente.DatiAnagrafici.PartitaIva != CliforFE.DatiAnagrafici.PartitaIva)
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = ClasseFE123.TipoDocumentoType.TD01;
                    else
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = ClasseFE123.TipoDocumentoType.TD27;
                }
                else
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = ClasseFE123.TipoDocumentoType.TD04;
            }


            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = movimento.DataDocumento;


            string vNumDoc = string.Empty;

            // The number depends on the struttura id, the document number and the sezionale, as in
            // the other overload.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = LibreriaHotel.VarieHotel.FormaNumeroDocumentoFE(movimento.IdStrutturaRicettiva, movimento.NumeroDocumento, movimento.Sezionale, ref vNumDoc);

            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.ImportoBollo))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo = new ClasseFE123.DatiBolloType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = ClasseFE123.BolloVirtualeType.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = DatiFe.ImportoBollo.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBolloSpecified = true;
            }

            // Art73
            if (DatiFe.swArt73.GetValueOrDefault())
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73 = ClasseFE123.Art73Type.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73Specified = true;
            }


            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.RiferimentoSal))
            {

                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL = new ClasseFE123.DatiSALType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0] = new ClasseFE123.DatiSALType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0].RiferimentoFase = DatiFe.RiferimentoSal.Value.ToString();
            }

           

            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.DataFatturaPrincipale) && !string.IsNullOrEmpty(DatiFe.NumeroFatturaPrincipale))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale = new ClasseFE123.FatturaPrincipaleType();
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.DataFatturaPrincipale = DatiFe.DataFatturaPrincipale.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.NumeroFatturaPrincipale = DatiFe.NumeroFatturaPrincipale;
            }

        }

        /// <summary>
        /// Turns the movement's detail rows into DettaglioLinee entries on body slot 0 and writes
        /// each row's line number back onto the row. It reads the document date from the header, so
        /// TestataDocumentoHotel must already have filled it. Each call adds discount, tax and
        /// deposit rows to movimento.ListaDettaglio itself, so the caller's movement is changed.
        /// </summary>
        private void CorpoHotel(LibreriaHotel.Model.Strutturericettive strutturaricettiva, FatturaElettronicaType fe, LibreriaHotel.Model.Cassa movimento)
        {
            // inizializzo variabile per capire se c'è da invertire segno
            int nm = -1;

            // costruisco blocco Dettaglio Beni
            var DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            // Keeps a row if it has non-blank text, a linked service, or a non-zero value. Rows
            // with none of these are dropped before any extra rows are added.
            movimento.ListaDettaglio = new ObservableCollection<LibreriaHotel.Model.Cassadettaglio>( movimento.ListaDettaglio.Where(x => (!string.IsNullOrEmpty(x.Descrizione) && !string.IsNullOrEmpty(x.Descrizione.Trim())) || x.IdServizi.HasValue ||
                 (x.Valore.HasValue && x.Valore != 0))) ;

            // Cacolo prezzi diminuiti dell'iva

            int vQuanteRighe = movimento.ListaDettaglio.Count();
            // A null or zero Sconto adds no row.
            if(!FunzioniNumeriche.IsNullOrZero(movimento.Sconto))
            {
                vQuanteRighe++;

                LibreriaHotel.Model.Cassadettaglio RigaSconto = new LibreriaHotel.Model.Cassadettaglio();
              
               // Type "E" routes this row through the branch that keeps bridator own quantity and sets
               // the price after the switch.
               RigaSconto.Tipo = "E";
                RigaSconto.Descrizione = "Sconto";
                RigaSconto.Quantita = 1.00m;
                // nm is -1, so a discount of 20 becomes a row of -20 for both unit price and
                // total.
                RigaSconto.ValoreUnitario = movimento.Sconto * nm;
                RigaSconto.Valore = movimento.Sconto * nm;

                // presumo sia gli sconti siano sempre riferiti ai servizi alberghieri
                if (movimento.ListaIva.FirstOrDefault(x => x.CodiceIva == DatiGeneraliHotel.CodiceIvaServiziAlberghieri) != null)
                    RigaSconto.CodiceIva = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                else
                    RigaSconto.CodiceIva = movimento.ListaIva.FirstOrDefault().CodiceIva;
                

                // Before being added, the row gets the hotel-services VAT code if ListaIva
                // contains it, otherwise the first code in ListaIva.
                movimento.ListaDettaglio.Add(RigaSconto);
            }


            // The tourist tax row has no Tipo, so it goes through the default branch below, and
            // its VAT code comes from the struttura rather than from the movement.
            if (!FunzioniNumeriche.IsNullOrZero(movimento.TassaSoggiorno))
            {
                vQuanteRighe++;

                LibreriaHotel.Model.Cassadettaglio RigaTassaSogg = new LibreriaHotel.Model.Cassadettaglio();

                RigaTassaSogg.Descrizione = "Tassa di soggiorno";
                RigaTassaSogg.Quantita = 1.00m;
                RigaTassaSogg.ValoreUnitario = movimento.TassaSoggiorno;
                RigaTassaSogg.Valore = movimento.TassaSoggiorno;

                RigaTassaSogg.CodiceIva = strutturaricettiva.CodiceIvaTassaSoggiorno;

                movimento.ListaDettaglio.Add(RigaTassaSogg);
            }


            // Only deposits whose source document is an invoice ("FT") or a fiscal receipt ("RF")
            // become deduction rows.
            if (movimento.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento == "FT" || x.CassaAcconto.TipoDocumento == "RF").Count() > 0)
            {
                foreach (var ac in movimento.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento == "FT" || x.CassaAcconto.TipoDocumento == "RF"))
                {
                    // A document other than "NC" deducts every such deposit. A credit note deducts
                    // only deposits with a negative amount.
                    if (movimento.TipoDocumento != "NC" || movimento.TipoDocumento == "NC" && ac.Importo <decimal.Zero)
                    {
                        // A deposit with a single VAT code becomes one negative line for bridator full
                        // amount under that code.
                        if (ac.CassaAcconto.ListaIva.Count() == 1)
                        {
                            vQuanteRighe++;

                            // The absolute value is taken here and negated again below, so the row
                            // is always negative. For example, an amount of 80 or of -80 gives a
                            // unit price of -80.
                            decimal ii = FunzioniNumeriche.ToDecimal(ac.Importo);

                            if (ii < decimal.Zero)
                                ii *= decimal.MinusOne;

                            LibreriaHotel.Model.Cassadettaglio RD = new LibreriaHotel.Model.Cassadettaglio();
                            RD.Descrizione = "Rif. acconto ";

                            if (ac.CassaAcconto.TipoDocumento == "FT")
                            {
                                RD.Descrizione += "fattura ";
                                RD.Descrizione += "nr. " + ac.CassaAcconto.NumeroDocumento.ToString() + " del " + ac.CassaAcconto.DataDocumento.ToShortDateString();
                            }
                            else
                            {
                                RD.Descrizione += "ric.fisc. ";

                                // Character 4 of NumeroFiscale decides the reference. A '-' there
                                // means the fiscal number itself is quoted, otherwise
                                // NumeroDocumento is used.
                                if (ac.CassaAcconto.NumeroFiscale.Substring(4, 1) == "-")
                                    RD.Descrizione += "nr. " + ac.CassaAcconto.NumeroFiscale + " del " + ac.CassaAcconto.DataDocumento.ToShortDateString();
                                else
                                    RD.Descrizione += "nr. " + ac.CassaAcconto.NumeroDocumento.ToString() + " del " + ac.CassaAcconto.DataDocumento.ToShortDateString();
                            }



                            RD.Quantita = 1.00M;
                            RD.ValoreUnitario = ii * decimal.MinusOne;
                            // Valore is derived from the already negative unit price through
                            // ImpostaValore.
                            RD.Valore = ImpostaValore(RD.ValoreUnitario);
                            RD.CodiceIva = ac.CassaAcconto.ListaIva[0].CodiceIva;

                            movimento.ListaDettaglio.Add(RD);
                        }
                        else
                        {
                            // A deposit spread over several VAT codes is split in ListaIva order.
                            // Each code takes at most bridator remaining capacity. Example: deposit
                            // 150, first code capacity 100, second 80 gives lines -100 and -50.
                            decimal rimanenza = ac.Importo;

                            if (rimanenza < decimal.Zero)
                                rimanenza *= decimal.MinusOne;

                            // The loop stops once the remainder reaches zero. Each pass writes one
                            // line for ListaIva[i], in list order.
                            for (int i = 0; rimanenza > decimal.Zero;  i++)
                            {
                                vQuanteRighe++;

                                decimal ii = FunzioniNumeriche.ToDecimal(rimanenza);

                                decimal capienza = ac.CassaAcconto.ListaIva[i].Imponibile + FunzioniNumeriche.ToDecimal(ac.CassaAcconto.ListaIva[i].Imposta);

                                CassaHotelProvider SC = new CassaHotelProvider();

                                // The capacity actually used is the one GetCapienzaAcconto returns
                                // for this deposit, VAT code, deposit link and current movement.
                                // It replaces the sum computed on the line above.
                                capienza = SC.GetCapienzaAcconto(ac.CassaAcconto.Id, ac.CassaAcconto.ListaIva[i].CodiceIva, ac.Id, movimento.Id);

                                // Each line is capped at the capacity, and the rest carries over
                                // to the next VAT code.
                                if (ii > capienza)
                                    ii = capienza;

                                rimanenza -= ii;

                                LibreriaHotel.Model.Cassadettaglio RD = new LibreriaHotel.Model.Cassadettaglio();
                                RD.Descrizione = "Rif. acconto ";

                                if (ac.CassaAcconto.TipoDocumento == "FT")
                                {
                                    RD.Descrizione += "fattura ";
                                    RD.Descrizione += "nr. " + ac.CassaAcconto.NumeroDocumento.ToString() + " del " + ac.CassaAcconto.DataDocumento.ToShortDateString();
                                }
                                else
                                {
                                    RD.Descrizione += "ric.fisc. ";

                                    if (ac.CassaAcconto.NumeroFiscale.Substring(4, 1) == "-")
                                        RD.Descrizione += "nr. " + ac.CassaAcconto.NumeroFiscale + " del " + ac.CassaAcconto.DataDocumento.ToShortDateString();
                                    else
                                        RD.Descrizione += "nr. " + ac.CassaAcconto.NumeroDocumento.ToString() + " del " + ac.CassaAcconto.DataDocumento.ToShortDateString();
                                }

                                RD.Quantita = 1.00M;
                                // Here ImpostaValore is applied to the negated share, and Valore
                                // copies the result. The single-code branch does it the other way
                                // round.
                                RD.ValoreUnitario = ImpostaValore(ii * decimal.MinusOne);
                                RD.Valore = RD.ValoreUnitario;
                                RD.CodiceIva = ac.CassaAcconto.ListaIva[i].CodiceIva;

                                movimento.ListaDettaglio.Add(RD);
                            }
                        }
                     }
                }
            }
            
            // Calcolo numero riffe descrittive
            int vrDesc = 0;

            // Every row reserves one array slot, whatever bridator type; the two branches differ only
            // in where the increment happens.
            foreach (var vr in movimento.ListaDettaglio)
            {
                switch (vr.Tipo)
                {
                    case "R":
                        break;
                    default:
                        vrDesc++;
                        continue;
                }

                vrDesc++;
            }


            fe.FatturaElettronicaBody[0].DatiBeniServizi = new DatiBeniServiziType();
            // The array is sized from vrDesc, which counts every row in the list after all the
            // additions above.
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new DettaglioLineeType[vrDesc];

            // inizializzo variabile per contare i righi
            int vNumRiga = 0;

            // vNumRiga is the array index and advances only when a line is written. Skipped type
            // "A" rows take no index, so line numbers stay consecutive.
            foreach (var RH in movimento.ListaDettaglio)
            {
                // Line numbers in the output start at 1, while the array index starts at 0.
                var vNumRigaF = vNumRiga + 1;

  
                // gestisco il caso che il totale sia uguale al prodotto di valore unitario per numero ospiti

                decimal vOspiti = 1.00M;

                // A null or zero quantity counts as 1.
                if (!FunzioniNumeriche.IsNullOrZero(RH.Quantita))
                    vOspiti = RH.Quantita.Value;

                // The guest count multiplies the quantity only when quantity times unit price does
                // not already equal the row value. For example, quantity 1, unit price 50, value
                // 150 and 3 guests gives a quantity of 3. With a value of 50 it stays 1.
                if (!FunzioniNumeriche.IsNullOrZero(RH.NumeroOspiti) && vOspiti * FunzioniNumeriche.ToDecimal(RH.ValoreUnitario) != RH.Valore)
                    vOspiti = vOspiti * RH.NumeroOspiti.Value;

                // calcolo valore unitario senza iva per tipo riga > A
                

                decimal vValoreUnitario = FunzioniNumeriche.ToDecimal(RH.ValoreUnitario);

                // A negative quantity moves bridator sign onto the unit price, so the quantity written
                // is never negative.
                if (vOspiti < decimal.Zero)
                {
                    vOspiti *= decimal.MinusOne;
                    vValoreUnitario *= decimal.MinusOne;
                }

                // When no VAT code is found, the unit price stays as it was, including VAT.
                LibreriaContabilita.Model.Codiciiva vArtIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(RH.CodiceIva);

                if (vArtIva != null)
                {
                    // Codes with AgenziaViaggi set keep the gross price. Otherwise the price is
                    // divided by 1 plus the rate, scaled by 100000, passed to Arrotonda with 0 and
                    // scaled back. For example, 122 at a rate of 22 gives 100.
                    decimal aliq = FunzioniNumeriche.ToDecimal(vArtIva.Aliquota) / 100m + 1.00M;
                    if (string.IsNullOrEmpty(vArtIva.AgenziaViaggi))
                        vValoreUnitario = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(vValoreUnitario) / aliq * 100000, 0) / 100000;
                }
                // inserimento clode + se valore unitario e zero devo mettere tutto a 0,00
                if (vValoreUnitario == decimal.Zero && FunzioniNumeriche.IsNullOrZero(RH.ImportoOmaggio))
                    vOspiti = 0.00M;

         
                // Just before this switch, a zero net unit price with no gift amount sets the
                // quantity to zero. That quantity is written only by the default branch.
                switch (RH.Tipo)
                {
                    // Type "A" rows produce no line and do not advance vNumRiga.
                    case "A":
                        continue;
                    // Type "R" rows are text-only lines with zero quantity, price, total and rate.
                    // They get a nature code instead of a rate.
                    case "R":
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga] = new DettaglioLineeType();
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].NumeroLinea = vNumRigaF.ToString();
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Descrizione = ctrDescrizione(RH.Descrizione);
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Quantita = 0.00M;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].QuantitaSpecified = true;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].PrezzoUnitario = 0.00M;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].PrezzoTotale = 0.00M;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AliquotaIVA = 0.00M;

                        // The nature code depends on the document date. Dates before the cutoff in
                        // this condition get N2, later dates get N22.
                        if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Natura = NaturaType.N2;
                        }
                        else
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Natura = NaturaType.N22;
                        }

                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].NaturaSpecified = true;

                        // The line number is written back onto the source row, so the row can be
                        // matched to its output line.
                        RH.NumeroLinea = vNumRigaF;

                        // Every written line, whatever its type, goes through AltriDatiMagazzino
                        // with the document date before the index advances.
                        AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga], movimento.DataDocumento, null, null);

                        vNumRiga++;
                        continue;
                    // A type "E" row keeps bridator own quantity, or 1 if none. Bridator price and VAT are
                    // set after the switch, where the total equals the unit price rather than
                    // quantity times price.
                    case "E":
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga] = new DettaglioLineeType();
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].NumeroLinea = vNumRigaF.ToString();
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Descrizione = ctrDescrizione(RH.Descrizione);
                        if(!FunzioniNumeriche.IsNullOrZero(RH.Quantita))
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Quantita = RH.Quantita.Value;
                        else
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Quantita = 1.00M;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].QuantitaSpecified = true;
                        break;
                    default:
                        // For a gift row, the unit price becomes the gift amount net of the row's
                        // VAT rate. For example, 61 at a rate of 22 gives 50.
                        if (!FunzioniNumeriche.IsNullOrZero(RH.ImportoOmaggio))
                        {
                            vValoreUnitario = RH.ImportoOmaggio.Value;
                            decimal aliqOmaggio = FunzioniNumeriche.ToDecimal(vArtIva.Aliquota) / 100m + 1.00M;
                            vValoreUnitario = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(vValoreUnitario) / aliqOmaggio * 100000, 0) / 100000;
                        }

                        // Default rows cover ordinary rows and any row without a Tipo, including
                        // the tourist tax row and the deposit rows.
                        RH.NumeroLinea = vNumRigaF;

                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga] = new DettaglioLineeType();
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].NumeroLinea = vNumRigaF.ToString();
                        // Without bridator own text, the row takes the description of bridator linked
                        // service.
                        if (string.IsNullOrEmpty(RH.Descrizione))
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Descrizione = ctrDescrizione(RH.Servizio.Descrizione);
                        else
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Descrizione = ctrDescrizione(RH.Descrizione);
                        // The total is quantity times the net unit price. For example, 3 guests at
                        // 100 gives 300.
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Quantita = ImpostaValore(vOspiti);
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].QuantitaSpecified = true;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].PrezzoUnitario = ImpostaValore(vValoreUnitario);
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].PrezzoTotale = ImpostaValore(vOspiti * vValoreUnitario);

                        // Rows without a VAT code get a zero rate instead of going through
                        // CodiceIvaRigo.
                        if (!string.IsNullOrEmpty(RH.CodiceIva))
                            CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga], RH.CodiceIva);
                        else
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AliquotaIVA = 0.00M;

                        // This runs after the VAT-code step, so for a zero price its zero rate and
                        // nature code are the ones left on the line.
                        if (vValoreUnitario == decimal.Zero)
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AliquotaIVA = 0.00M;

                            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Natura = NaturaType.N2;
                            else
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].Natura = NaturaType.N22;

                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].NaturaSpecified = true;
                        }

                        // A gift row is marked with one AltriDatiGestionali entry that has a fixed
                        // TipoDato and text.
                        if (!FunzioniNumeriche.IsNullOrZero(RH.ImportoOmaggio))
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AltriDatiGestionali = new AltriDatiGestionaliType[1];
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AltriDatiGestionali[0] = new AltriDatiGestionaliType();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AltriDatiGestionali[0].TipoDato = "AswTRiga";
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].AltriDatiGestionali[0].RiferimentoTesto = "Omaggio senza rivalsa #OS#";
                        }

                        AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga], movimento.DataDocumento, null, null);
                        vNumRiga++;
                        continue;
                }

                // Only type "E" rows reach this point. For these rows, total and unit price are
                // both set to the net unit price, and the VAT code is always passed to
                // CodiceIvaRigo. For example, the discount row for 24.40 at a rate of 22 gives -20
                // for both.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].PrezzoUnitario = ImpostaValore(vValoreUnitario);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga].PrezzoTotale = ImpostaValore(vValoreUnitario);
                CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga], RH.CodiceIva);

                // As in the other branches, the line number is written back onto the row before
                // the index advances.
                RH.NumeroLinea = vNumRigaF;

                AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[vNumRiga], movimento.DataDocumento, null, null);
                vNumRiga++;
            }

        }
    }
}

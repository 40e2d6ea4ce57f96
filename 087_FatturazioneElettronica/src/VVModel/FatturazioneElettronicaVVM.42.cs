/*
 * Fills the footer of the electronic invoice body for a warehouse movement: cash discount,
 * document total, reason lines, transport block, delivery address and the VAT summary rows.
 * PiedeMagazzino writes into the ClasseFE123 schema classes, while TotaliIvaMagazzino writes into
 * the ClasseFE122 classes. Both read shared class state such as CliforFE, DestinazioneFE,
 * DocumentoFE, DatiFe, DatiAnnualiFE and ListaVettori, and both expect FatturaElettronicaBody[0]
 * to already exist. TotaliIvaMagazzino also reads DettaglioLinee, so the line details must be
 * built before it runs. It sizes the summary array from a count worked out in advance and then
 * fills it slot by slot.
 */
using FatturazioneElettronica.ClasseFE123;
using Libreria;
using LibreriaMagazzino.VVModel;
using System;
using System.Linq;
using System.Linq.Expressions;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM: ZENRELORModel
    {
        /// <summary>
        /// Writes the general data and transport section of the first invoice body from the
        /// movement. When the destination feature is on, the delivery address is added to the same
        /// DatiTrasporto node that the transport step may already have created.
        /// </summary>
        void PiedeMagazzino(FatturaElettronicaType fe, LibreriaMagazzino.Model.Movimentimagazzino movimento)
        {
            
            // A discount node is written only for a non-zero cash discount. It is a one-element
            // array of type "SC" that replaces any ScontoMaggiorazione set earlier.
            if (FunzioniNumeriche.IsNullOrZero(movimento.ScontoCassa) == false)
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione = new ClasseFE123.ScontoMaggiorazioneType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione[0] = ImpostaSconto123("SC", 0M, movimento.ScontoCassa);
            }
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = movimento.TotaleDocumento;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            // The destination's FECausale takes precedence over the customer's when a destination
            // exists and has one. Otherwise the customer's value is kept, even if it is empty.
            string ragionprineVane = CliforFE.DatiAnagrafici.FECausale;
            if (DestinazioneFE != null && string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.FECausale) == false)
                ragionprineVane = DestinazioneFE.DatiAnagrafici.FECausale;

            // The reason array has one slot for the document description, plus a second slot only
            // when there is a customer or destination reason. Causale[1] is written only under the
            // same condition, so the array never holds a null second entry.
            int dims = 1;
            if (String.IsNullOrEmpty(ragionprineVane) == false) dims = 2;

            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[dims];
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = DocumentoFE.Descrizione;
            // A non-empty DescrizioneDocumento replaces the document-type description in
            // Causale[0]. Both the override and the appended reason pass through ctrDescrizione.
            if (string.IsNullOrEmpty(DatiFe.DescrizioneDocumento) == false)
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = ctrDescrizione(DatiFe.DescrizioneDocumento);
            if (string.IsNullOrEmpty(ragionprineVane) == false)
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[1] = " - " + ctrDescrizione(ragionprineVane);

            // Transport data is built only when the document type asks for accompanying data. The
            // flag is nullable, and null counts as "not requested" here.
            if (DocumentoFE.swRichiestaDatiAccompagnatori == true)
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto = new DatiTrasportoType();

                if (FunzioniNumeriche.IsNullOrZero(movimento.IdVettore) == false)
                {
                    // First throws if the movement's IdVettore is not in ListaVettori, so the
                    // carrier list must be loaded before this runs.
                    var vettore = ListaVettori.First(x => x.Id == movimento.IdVettore);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore = new DatiAnagraficiVettoreType();
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore.IdFiscaleIVA = ImpostaIdFiscaleIVA123(vettore.DatiAnagrafici);

                    if (string.IsNullOrEmpty(vettore.DatiAnagrafici.CodiceFiscale) == false)
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore.CodiceFiscale = vettore.DatiAnagrafici.CodiceFiscale;

                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore.Anagrafica = ImpostaDatiAnagrafici123(vettore.DatiAnagrafici);
                }

                fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.CausaleTrasporto = movimento.DescrizioneTrasporto;
                if (FunzioniNumeriche.IsNullOrZero(movimento.NumeroColli) == false)
                {
                    // NumeroColli is converted to an int before being written as text, so a
                    // fractional value such as 3.0 is written as "3".
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.NumeroColli = (FunzioniNumeriche.ToInt(movimento.NumeroColli)).ToString();
                }
                if (string.IsNullOrEmpty(movimento.AspettoBeni) == false)
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.Descrizione = movimento.AspettoBeni;
                }
                if (FunzioniNumeriche.IsNullOrZero(movimento.Peso) == false)
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoLordo = FunzioniNumeriche.ToDecimal(movimento.Peso);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoLordoSpecified = true;
                }
                if (FunzioniNumeriche.IsNullOrZero(movimento.PesoNetto) == false)
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoNetto = FunzioniNumeriche.ToDecimal(movimento.PesoNetto);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoNettoSpecified = true;
                }
                if (FunzioniNumeriche.IsNullOrZero(movimento.DataTrasporto) == false)
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataInizioTrasporto = movimento.DataTrasporto.Value;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataInizioTrasportoSpecified = true;
                    // The pickup date-time is the transport date plus OraTrasporto when a time is
                    // present. For example, a date with 09:30 gives that day at 09:30; with no
                    // time, midnight of that day is used.
                    if (FunzioniNumeriche.IsNullOrZero(movimento.OraTrasporto) == false)
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataOraRitiro = movimento.DataTrasporto.Value.Add(movimento.OraTrasporto.Value);
                    else
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataOraRitiro = movimento.DataTrasporto.Value;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataOraRitiroSpecified = true;
                }
            }

            // The delivery address is added only when a destination exists and the warehouse
            // setting swDestinazioniFE is on.
            if (DestinazioneFE != null && DGMagazzino.swDestinazioniFE == true)
            {
                // Address, postal code and ComuneLegale must all be filled in; otherwise no
                // delivery address is written at all. When accompanying data was not requested, a
                // new DatiTrasporto is created so there is a node to hold the address. When it was
                // requested, the existing node and its carrier data are kept.
                if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Indirizzo) == false &&
                    string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Cap) == false &&
                    string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.ComuneLegale) == false)
                {
                    //aggiungere il nodo
                    if (DocumentoFE.swRichiestaDatiAccompagnatori == false || DocumentoFE.swRichiestaDatiAccompagnatori == null)
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto = new DatiTrasportoType();

                    // The destination's name overwrites the Descrizione set earlier from
                    // AspettoBeni.
                    if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.RagionprineVane) == false)
                    {
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.Descrizione = DestinazioneFE.DatiAnagrafici.RagionprineVane;
                    }
                    // TipoResa is always "DPU" whenever a delivery address is written.
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.TipoResa = "DPU";
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa = new IndirizzoType();
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Indirizzo = DestinazioneFE.DatiAnagrafici.Indirizzo;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.CAP = DestinazioneFE.DatiAnagrafici.Cap;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Comune = DestinazioneFE.DatiAnagrafici.Localita;
                    // The province code is written only when ComuneLegale does not start with "Z".
                    // The country comes from LeggiNazione, which is given both ComuneLegale and
                    // the ISO-2 code.
                    if (DestinazioneFE.DatiAnagrafici.ComuneLegale.StartsWith("Z") == false)
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Provincia = DestinazioneFE.DatiAnagrafici.CodiceAuto;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Nazione = LeggiNazione(DestinazioneFE.DatiAnagrafici.ComuneLegale, DestinazioneFE.DatiAnagrafici.CodiceIso2);
                }
            }
        }

        /// <summary>
        /// Builds the DatiRiepilogo array of the first body. It first counts the rows needed, then
        /// fills them in a fixed order: one row per ordinary VAT line, then the O/V row, then the
        /// zero row, then the exempt row. Each extra row is added only if it was counted, and pos
        /// must stay in step with cont or the array index goes out of range.
        /// </summary>
        void TotaliIvaMagazzino(ClasseFE122.FatturaElettronicaType fe, LibreriaMagazzino.Model.Movimentimagazzino movimento)
        {
            // Three states drive the count: null means no zero-priced N2/N22 detail line was
            // found. false means such a line exists but no VAT row carries N2/N22, so a zero
            // summary row is needed. true means a VAT row already covers it.
            bool? swOperSenzaContr = null;
            //conta le stampe dell'iva
            int cont = movimento.ListaMovimentiIva.Count();
            // Rows of type "O" or "V" get no row of their own and are pooled into one row later.
            // For example, three VAT rows with one "O" start cont at 2.
            foreach (var mIva in movimento.ListaMovimentiIva)
            {
                if (mIva.TipoRigoIva == "O" || mIva.TipoRigoIva == "V")
                    cont -= 1;
            }
            // The count is checked only when a detail line already has natura N2 or N22 with a
            // zero total.
            if (fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee.FirstOrDefault(x => (x.Natura == ClasseFE122.NaturaType.N22 || x.Natura == ClasseFE122.NaturaType.N2) && x.PrezzoTotale == 0) != null)
            {
                swOperSenzaContr = false;
                foreach (var mIva in movimento.ListaMovimentiIva)
                {
                    var codIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(mIva.CodiceIva);
                    if (codIva != null && (codIva.Natura == "N2" || codIva.Natura == "N22"))
                        swOperSenzaContr = true;
                }
                // An extra slot is reserved for the zero-amount N2/N22 row that is written further
                // down.
                if (swOperSenzaContr == false)
                    cont += 1;
            }

            //cerca i movimenti esenti non indicati negli artcoli e verifica se li inserisce
            decimal esenti = 0;
            decimal esenti2 = 0;
            // Article lines with no VAT code but a non-zero taxable amount are summed as exempt.
            // For example, lines of 50 and 30 give esenti = 80.
            foreach (var mArti in movimento.ListaMovimentiArticoli)
            {
                if (string.IsNullOrEmpty(mArti.CodiceIva) && FunzioniNumeriche.IsNullOrZero(mArti.TotaleImponibile) == false)
                    esenti += FunzioniNumeriche.ToDecimal(mArti.TotaleImponibile);
            }
            esenti2 = esenti;
            // If any VAT row already has natura N2/N22, esenti is reset to 0 so that no separate
            // row is made; esenti2 keeps the amount so it can be moved into that existing row at
            // the end. Otherwise one more slot is reserved.
            if (esenti != 0)
            {
                foreach (var mIva in movimento.ListaMovimentiIva)
                {
                    var codIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(mIva.CodiceIva);
                    if (codIva != null && ((codIva.Natura == "N2" || codIva.Natura == "N22")))
                        esenti = 0;
                }
                if (esenti != 0) 
                    cont++;
            }

            // The taxable amounts of all "O"/"V" rows are pooled into one summary row at zero
            // rate.
            decimal oveViaggiOmaggioImp = 0;
            foreach (var mIva in movimento.ListaMovimentiIva)
            {
                //il codiceIVa = O e V deve stampare un rigo con iva 0.00
                if (mIva.TipoRigoIva == "O" || mIva.TipoRigoIva == "V")
                    oveViaggiOmaggioImp += mIva.Imponibile;
            }
            if (oveViaggiOmaggioImp != 0)
            {
                // When swOperSenzaContr is false, the slot already reserved for the zero row is
                // reused by the O/V row. Setting the flag to null stops the zero row from also
                // being written. For example, cont = 2 plus 10 of O/V imponibile gives 3 slots.
                if (swOperSenzaContr == null || (bool)swOperSenzaContr == true)
                    cont++;
                swOperSenzaContr = null;
            }

            // Fixed-size array: every later slot assignment relies on the count worked out above.
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new FatturazioneElettronica.ClasseFE122.DatiRiepilogoType[cont];
            int pos = 0;
            // Each non-O/V VAT row fills the next slot in list order. Its VAT code must be found
            // here, because codIva is used without a null check.
            foreach (var mIva in movimento.ListaMovimentiIva)
            {
                string esig = string.Empty;

                //il codiceIVa = O e V deve stampare un rigo con iva 0.00
                if (mIva.TipoRigoIva == "O" || mIva.TipoRigoIva == "V") continue;

                var codIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(mIva.CodiceIva);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos] = new ClasseFE122.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].AliquotaIVA = FunzioniNumeriche.ToDecimal(codIva.Aliquota);
                if (FunzioniNumeriche.IsNullOrZero(mIva.SpeseAccessorie) == false)
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].SpeseAccessorie = mIva.SpeseAccessorie.Value;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].SpeseAccessorieSpecified = true;
                }
                // A natura other than empty or "N0" forces the rate to 0 and is parsed by name
                // into NaturaType. The natura string must therefore match an enum member exactly,
                // or Enum.Parse throws. Rows without a natura default to immediate collectability
                // ("I").
                if (string.IsNullOrEmpty(codIva.Natura) == false && codIva.Natura != "N0")
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].AliquotaIVA = 0.00M;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = (FatturazioneElettronica.ClasseFE122.NaturaType)Enum.Parse(typeof(FatturazioneElettronica.ClasseFE122.NaturaType), codIva.Natura);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].NaturaSpecified = true;
                }
                else
                {
                    esig = "I";
                }

                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].ImponibileImporto = ImpostaValore(mIva.Imponibile);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Imposta = ImpostaValore(mIva.Imposta);
                // Later checks overwrite earlier ones: regimes RF16/RF17 or the "V" VAT regime set
                // deferred collectability. The split-payment description, unless the natura is N6,
                // sets "S" last and wins. Rows with a natura and none of these conditions leave
                // EsigibilitaIVA unspecified.
                if (DatiAnnualiFE.FERegimeFiscale == "RF16" || DatiAnnualiFE.FERegimeFiscale == "RF17")
                    esig = "D"; //differita

                if (DatiAnnualiFE.RegimeIVA == "V")
                    esig = "D"; //differita

                //SP - Split Payment
                if (codIva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI" && codIva.Natura != "N6") 
                    esig = "S";

                // The code letter is parsed by name into EsigibilitaIVAType, and the Specified
                // flag is set so that the field is serialized.
                if (string.IsNullOrEmpty(esig) == false)
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].EsigibilitaIVA = (FatturazioneElettronica.ClasseFE122.EsigibilitaIVAType)Enum.Parse(typeof(FatturazioneElettronica.ClasseFE122.EsigibilitaIVAType), esig);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].EsigibilitaIVASpecified = true;
                }
                if (string.IsNullOrEmpty(codIva.RiferimentoNormativo) == false)
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].RiferimentoNormativo = codIva.RiferimentoNormativo;

                if (mIva.TipoRigoIva == "O" || mIva.TipoRigoIva == "V")
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].AliquotaIVA = 0.00M;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Imposta = 0.00M;
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N2;
                    else
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N22;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].NaturaSpecified = true;
                }
                pos++;
            }

            // Pooled O/V row: zero rate and zero tax, with natura N2 for documents dated before
            // the date in the code and N22 from that date on.
            if (oveViaggiOmaggioImp != 0)
            {
                string esig = string.Empty;

                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos] = new ClasseFE122.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].ImponibileImporto = ImpostaValore(oveViaggiOmaggioImp);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].AliquotaIVA = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Imposta = 0.00M;
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N2;
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N22;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].NaturaSpecified = true;
                pos++;
            }

            // Still false only if no O/V row took over the reserved slot. In that case a
            // zero-amount N2/N22 row is written so that the zero-priced detail lines have a
            // matching summary row.
            if (swOperSenzaContr == false)
            {
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos] = new ClasseFE122.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].ImponibileImporto = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Imposta = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].AliquotaIVA = 0.00M;
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N2;
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N22;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].NaturaSpecified = true;
                pos++;
            }

            // Exempt amount with no N2/N22 VAT row to absorb it gets its own zero-rate row, using
            // the same date rule for N2 or N22.
            if (esenti != 0)
            {
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos] = new ClasseFE122.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].ImponibileImporto = ImpostaValore(esenti);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Imposta = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].AliquotaIVA = 0.00M;
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N2;
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].Natura = FatturazioneElettronica.ClasseFE122.NaturaType.N22;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[pos].NaturaSpecified = true;
                pos++;
            }
            // The exempt total was suppressed above because an N2/N22 row exists. It is now placed
            // into the first such row by replacing its ImponibileImporto, not adding to it.
            // esenti2 is cleared so that only the first matching row is changed.
            if (esenti == 0 && esenti2 != 0)
            {
                foreach (var item in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                {
                    if (item.NaturaSpecified && (item.Natura == ClasseFE122.NaturaType.N22 || item.Natura == ClasseFE122.NaturaType.N2))
                    {
                        item.ImponibileImporto = esenti2;
                        esenti2 = 0;
                    }
                }

            }

        }
    }
}

/*
 * Builds the VAT summary block (DatiRiepilogo) of an electronic invoice from a hotel cash
 * movement, with one overload per invoice schema class set (the unaliased types and the C alias),
 * whose bodies match line for line. Each call first regroups the movement's VAT lines in place by
 * rate, nature and gift flag. It then sizes the summary array, adding one slot when the detail
 * lines use nature N2 or N22 but no grouped line does. Each grouped line is then filled in,
 * reading the shared CliforFE and DatiAnnualiFE settings, and any spare slot gets a zero-amount N2
 * or N22 row.
 */
using Libreria;
using System;
using System.Windows;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.ClasseFE122;
using System.Xml.Serialization;
using Org.BouncyCastle.Crypto.Parameters;
using System.Collections.ObjectModel;
using C = FatturazioneElettronica.ClasseFE123;
using Newtonsoft.Json;
using Controlli;
using System.Net.Http;
using LibreriaMagazzino.DataAccess;
using System.Security.Cryptography;
using Org.BouncyCastle.Asn1.Ocsp;
using System.Linq;
using LibreriaHotel.Model;
using LibreriaHotel.DataAccess;
using System.IO.Compression;
using Main;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaPaghe.Model;
using System.Windows.Controls;
using System.Security.Cryptography.Xml;
using System.Windows.Markup.Localizer;
using ArchiviProvider = LibreriaContabilita.DataAccess.ArchiviProvider;
using Codiciiva = LibreriaContabilita.Model.Codiciiva;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region Metodi
        /// <summary>
        /// Rewrites movimento.ListaIva as a side effect and expects FatturaElettronicaBody[0] to
        /// already hold its detail lines and general data, since both are read without null checks.
        /// </summary>
        private void TotaliIvaHotel(FatturaElettronicaType fe, Cassa movimento)
        {
            // The loop walks a snapshot because ListaIva is replaced with an empty collection and
            // refilled; lines whose VAT code is not found in the archive are left out of the
            // rebuilt list.
            ObservableCollection<Cassaiva> listacopia = new ObservableCollection<Cassaiva>(movimento.ListaIva);
            movimento.ListaIva = new ObservableCollection<Cassaiva>();
            foreach (Cassaiva item in listacopia)
            {
                Codiciiva codiva = ArchiviProvider.GetCodiciIva(item.CodiceIva);
                if (codiva != null)
                {
                    // The key is rate, nature and gift flag, not the VAT code. Two codes with the
                    // same rate and nature merge into one row, and that row keeps the first code,
                    // so bridator legal reference and travel-agency setting win for the whole group.
                    Cassaiva iva = movimento.ListaIva.FirstOrDefault(x => x.AliquotaIva == codiva.Aliquota && x.NaturaIva == codiva.Natura && x.swOmaggio == item.swOmaggio);
                    // Each key found for the first time creates a new grouped row.
                    if (iva == null)
                    {
                        iva = new Cassaiva();
                        // The first line of a group seeds every copied field, including bridator
                        // amounts, so later lines only need to add theirs.
                        GestioneDB.CopiaProprieta(item, iva);
                        // Rate and nature are set from the archive code, not from the copied line,
                        // so later lines match this row on the same values.
                        iva.AliquotaIva = codiva.Aliquota.ToDecimal();
                        iva.NaturaIva = codiva.Natura;
                        iva.swOmaggio = item.swOmaggio;
                        movimento.ListaIva.Add(iva);
                    }
                    else
                    {
                        // Later lines in the group only add amounts: lines of 100 with 10 tax and
                        // 50 with 5 tax at the same rate give one row of 150 with 15.
                        iva.Imponibile += item.Imponibile;
                        iva.Imposta = iva.Imposta.AggiungiValore(item.Imposta);
                    }
                }
            }
            // Three states: null when no detail line uses N2 or N22, false when some do but no
            // grouped row has that nature, true when a grouped row covers it.
            bool? presentenaturan2 = null;
            int lunghezzalista = movimento.ListaIva.Count();
            if (fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee.FirstOrDefault(x => x.Natura == NaturaType.N22 || x.Natura == NaturaType.N2) != null)
            {
                presentenaturan2 = false;
                foreach (Cassaiva item in movimento.ListaIva)
                {
                    Codiciiva codiva = ArchiviProvider.GetCodiciIva(item.CodiceIva);
                    // Only grouped rows are checked, and each one by the VAT code it kept from its
                    // first line.
                    if (codiva != null && (codiva.Natura == "N2" || codiva.Natura == "N22"))
                        presentenaturan2 = true;
                }
                // One extra slot is reserved so the summary also holds a row for the N2 or N22
                // nature used in the detail lines.
                if (presentenaturan2 == false)
                    lunghezzalista += 1;
            }
            // The array length is the grouped row count plus at most one, so every slot is filled
            // by the loop below and the block after it.
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new DatiRiepilogoType[lunghezzalista];
            int i = 0;
            foreach (Cassaiva item in movimento.ListaIva)
            {
                string metodo = string.Empty;
                Codiciiva codiva = ArchiviProvider.GetCodiciIva(item.CodiceIva);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new DatiRiepilogoType();
                // The code's rate is the default; any nature other than empty or N0 resets it to
                // zero and records the nature.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = codiva.Aliquota.ToDecimal();
                if (!string.IsNullOrEmpty(codiva.Natura) && codiva.Natura != "N0")
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;
                    // Enum.Parse throws ArgumentException if the archive nature is not a member of
                    // NaturaType.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codiva.Natura);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
                }
                else
                    metodo = "I"; // IMMEDIATA
                // For codes with AgenziaViaggi set, tax is folded into the taxable amount: 100
                // taxable plus 10 tax is reported as 110 with zero tax.
                if (!string.IsNullOrEmpty(codiva.AgenziaViaggi))
                {
                    decimal imponibile = 0.00M;
                    imponibile = FunzioniNumeriche.ToDecimal(item.Imponibile) + item.Imposta.ToDecimal();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(imponibile);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
                }
                else
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(item.Imponibile);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = ImpostaValore(item.Imposta);
                }
                // Split payment applies only when the customer is flagged for it and the nature is
                // not N6, and it replaces any immediate setting.
                if (CliforFE.swSplitPayment == true && codiva.Natura != "N6")
                    metodo = "S"; // Scissione dei pagamenti
                // Fiscal regime RF16 or RF17, or VAT regime V, makes the row deferred and
                // overrides split payment.
                if (DatiAnnualiFE.FERegimeFiscale == "RF16" || DatiAnnualiFE.FERegimeFiscale == "RF17" || DatiAnnualiFE.RegimeIVA == "V")
                    metodo = "D"; // DIFFERITA
                // With no method set, as on a row with a nature and no split payment or deferred
                // regime, EsigibilitaIVA stays unspecified.
                if (!string.IsNullOrEmpty(metodo))
                {
                    // The method letter is parsed into EsigibilitaIVAType, so it must match a
                    // member name of that enum.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVA = (EsigibilitaIVAType)Enum.Parse(typeof(EsigibilitaIVAType), metodo);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVASpecified = true;
                }
                if (!string.IsNullOrEmpty(codiva.RiferimentoNormativo))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].RiferimentoNormativo = codiva.RiferimentoNormativo;
                // Gift rows always carry this fixed reference, replacing the one from the VAT
                // code.
                if (item.swOmaggio == true)
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].RiferimentoNormativo = "art. 18 co 3 DPR633\\1972";
                i++;
            }
            // This fills the reserved last slot with a zero row so that the nature used in the
            // detail lines also appears in the summary.
            if (presentenaturan2 == false)
            {
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;
                // The nature of the zero row depends on the document date: N2 before the cutoff,
                // N22 from it onward.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N2; 
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N22;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
                i++;
            }
        }

        /// <summary>
        /// Same steps as the other overload, but using the C alias types; any change to one body
        /// must be mirrored here for both schemas to give the same summary.
        /// </summary>
        private void TotaliIvaHotel(C.FatturaElettronicaType fe, Cassa movimento)
        {
            ObservableCollection<Cassaiva> listacopia = new ObservableCollection<Cassaiva>(movimento.ListaIva);
            movimento.ListaIva = new ObservableCollection<Cassaiva>();
            foreach (Cassaiva item in listacopia)
            {
                Codiciiva codiva = ArchiviProvider.GetCodiciIva(item.CodiceIva);
                if (codiva != null)
                {
                    // Grouping key is rate, nature and gift flag, as in the other overload.
                    Cassaiva iva = movimento.ListaIva.FirstOrDefault(x => x.AliquotaIva == codiva.Aliquota && x.NaturaIva == codiva.Natura && x.swOmaggio == item.swOmaggio);
                    if (iva == null)
                    {
                        iva = new Cassaiva();
                        GestioneDB.CopiaProprieta(item, iva);
                        iva.AliquotaIva = codiva.Aliquota.ToDecimal();
                        iva.NaturaIva = codiva.Natura;
                        iva.swOmaggio = item.swOmaggio;
                        movimento.ListaIva.Add(iva);
                    }
                    else
                    {
                        iva.Imponibile += item.Imponibile;
                        iva.Imposta = iva.Imposta.AggiungiValore(item.Imposta);
                    }
                }
            }
            bool? presentenaturan2 = null;
            int lunghezzalista = movimento.ListaIva.Count();
            // The N2 or N22 test uses the C alias enum values, since the detail lines here belong
            // to that schema.
            if (fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee.FirstOrDefault(x => x.Natura == C.NaturaType.N22 || x.Natura == C.NaturaType.N2) != null)
            {
                presentenaturan2 = false;
                foreach (Cassaiva item in movimento.ListaIva)
                {
                    Codiciiva codiva = ArchiviProvider.GetCodiciIva(item.CodiceIva);
                    if (codiva != null && (codiva.Natura == "N2" || codiva.Natura == "N22"))
                        presentenaturan2 = true;
                }
                if (presentenaturan2 == false)
                    lunghezzalista += 1;
            }
            // The length covers the grouped rows plus the optional N2 or N22 slot.
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new C.DatiRiepilogoType[lunghezzalista];
            int i = 0;
            foreach (Cassaiva item in movimento.ListaIva)
            {
                string metodo = string.Empty;
                Codiciiva codiva = ArchiviProvider.GetCodiciIva(item.CodiceIva);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new C.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = codiva.Aliquota.ToDecimal();
                if (!string.IsNullOrEmpty(codiva.Natura) && codiva.Natura != "N0")
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;
                    // Parsing targets C.NaturaType, so archive natures must also exist in this
                    // schema's enum.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = (C.NaturaType)Enum.Parse(typeof(C.NaturaType), codiva.Natura);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
                }
                else
                    metodo = "I"; // IMMEDIATA
                if (!string.IsNullOrEmpty(codiva.AgenziaViaggi))
                {
                    decimal imponibile = 0.00M;
                    // Travel-agency codes report taxable plus tax as the taxable amount, with tax
                    // set to zero.
                    imponibile = FunzioniNumeriche.ToDecimal(item.Imponibile) + item.Imposta.ToDecimal();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(imponibile);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
                }
                else
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(item.Imponibile);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = ImpostaValore(item.Imposta);
                }
                if (CliforFE.swSplitPayment == true && codiva.Natura != "N6")
                    metodo = "S"; // Scissione dei pagamenti
                // The deferred regime check comes last so it overrides split payment.
                if (DatiAnnualiFE.FERegimeFiscale == "RF16" || DatiAnnualiFE.FERegimeFiscale == "RF17" || DatiAnnualiFE.RegimeIVA == "V")
                    metodo = "D"; // DIFFERITA
                if (!string.IsNullOrEmpty(metodo))
                {
                    // The letters I, S and D must be members of C.EsigibilitaIVAType.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVA = (C.EsigibilitaIVAType)Enum.Parse(typeof(C.EsigibilitaIVAType), metodo);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVASpecified = true;
                }
                if (!string.IsNullOrEmpty(codiva.RiferimentoNormativo))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].RiferimentoNormativo = codiva.RiferimentoNormativo;
                // The gift reference overrides any reference taken from the VAT code.
                if (item.swOmaggio == true)
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].RiferimentoNormativo = "art. 18 co 3 DPR633\\1972";
                i++;
            }
            // When the detail lines use N2 or N22 but no grouped row does, the zero row goes into
            // the last slot.
            if (presentenaturan2 == false)
            {
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new C.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;
                // The document date decides between N2 and N22 for the zero row, as in the other
                // overload.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = C.NaturaType.N2;
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = C.NaturaType.N22;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
                i++;
            }
        }
        #endregion
    }
}

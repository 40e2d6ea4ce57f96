/*
 * Copies the withholding and pension-fund data of the current certification record,
 * CertificazioneFE, into the general-data section of an electronic invoice document. The two
 * Certificazione overloads do the same work, one for the ClasseFE122 types and one for the
 * ClasseFE123 types, so a change to one must be made to the other. Each overload first counts the
 * non-zero withholdings, sizes DatiRitenuta to that count and fills it in a fixed order. It then
 * builds one or two DatiCassaPrevidenziale rows that share a single VAT code read through
 * ArchiviProvider. When the record's Id is 0 nothing is written, and any arrays already on the
 * document stay as they were.
 */
using System;
using Libreria;
using System.Windows;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita;
using GestioneAnagrafica;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Fills DatiRitenuta and DatiCassaPrevidenziale of a ClasseFE122 document from
        /// CertificazioneFE and from the company data in AziendaCorrente. Each array is assigned
        /// only when there is something to put in it, so a reused document keeps any array set
        /// earlier.
        /// </summary>
        private void Certificazione(ClasseFE122.DatiGeneraliDocumentoType datiGeneraliDocumento)
        {
            // Divisor that turns the Enasarco percentage times its taxable base into an amount in
            // the Enasarco branch.
            int Tasasp100 = 100;
            // Fixed value written as AliquotaRitenuta of both ENPAM rows, whatever the record
            // holds.
            int coeffiinvenpam = 4;
            // With an Id of 0 the method writes nothing at all.
            if (CertificazioneFE.Id != 0)
            {
                // The counting pass and the fill pass below test the same four fields with the
                // same IsNullOrZero checks in the same order. They must stay in step, or
                // RitenuteProgress runs past the array end (IndexOutOfRangeException) or leaves
                // null slots. Example: if only Enasarco and ENPAM conguaglio are non-zero, the
                // count is 2, Enasarco goes to index 0 and conguaglio to index 1.
                int NumeroRitenute = 0;
                int RitenuteProgress = 0;
                if (!CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                    NumeroRitenute++;
                if (!CertificazioneFE.Enasarco.IsNullOrZero())
                    NumeroRitenute++;
                if (!CertificazioneFE.ContributoENPAMMensile.IsNullOrZero())
                    NumeroRitenute++;
                if (!CertificazioneFE.ContributoENPAMConguaglio.IsNullOrZero())
                    NumeroRitenute++;
                // With no withholdings, DatiRitenuta is not assigned and none of the fill branches
                // below runs, so no element of a null array is accessed.
                if (NumeroRitenute != 0)
                    datiGeneraliDocumento.DatiRitenuta = new ClasseFE122.DatiRitenutaType[NumeroRitenute];
                if (!CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE122.DatiRitenutaType();
                    // The withholding type depends on the current company's subject type: RT01
                    // when PersonaFisica returns true, RT02 otherwise.
                    if (GestioneAnagrafica.Varie.PersonaFisica(AziendaCorrente.DatiAnagrafici.TipoSoggetto))
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE122.TipoRitenutaType.RT01;
                    else
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE122.TipoRitenutaType.RT02;
                    // Amount and rate are not passed through Arrotonda first, unlike the amounts
                    // of the other three rows, which are rounded to two decimals.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(CertificazioneFE.RitenutaAcconto);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(CertificazioneFE.PercentualeRitenutaAcconto);
                    // Causale must hold the exact name of a CausalePagamentoType member.
                    // Enum.Parse is case-sensitive here: it throws ArgumentException on an unknown
                    // name and ArgumentNullException on null, which aborts the method with
                    // DatiRitenuta partly filled.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = (ClasseFE122.CausalePagamentoType)Enum.Parse(typeof(ClasseFE122.CausalePagamentoType), CertificazioneFE.Causale);
                    RitenuteProgress++;
                }
                if (!CertificazioneFE.Enasarco.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE122.DatiRitenutaType();
                    // Enasarco row: type RT04, amount rounded to two decimals with Arrotonda,
                    // fixed causale ZO.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE122.TipoRitenutaType.RT04;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(CertificazioneFE.Enasarco.Value, 2));
                    // When a taxable base is present, the value written is the percentage applied
                    // to that base, not the percentage itself: PercentualeEnasarco 8.5 and
                    // BaseImponibileEnasarco 1000 give 8.5 * 1000 / 100 = 85.00. Without a base
                    // the raw percentage is written. The product is nullable, so a null
                    // PercentualeEnasarco with a non-zero base makes .Value throw
                    // InvalidOperationException.
                    if (!CertificazioneFE.BaseImponibileEnasarco.IsNullOrZero())
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(((CertificazioneFE.PercentualeEnasarco * CertificazioneFE.BaseImponibileEnasarco) / Tasasp100).Value, 2));
                    else
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(CertificazioneFE.PercentualeEnasarco);
                    // ZO is set directly instead of being parsed from Causale, so these rows do
                    // not depend on the Causale text.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = ClasseFE122.CausalePagamentoType.ZO;
                    RitenuteProgress++;
                }
                // Monthly ENPAM contribution: type RT05, amount rounded to two decimals, rate
                // fixed at coeffiinvenpam.
                if (!CertificazioneFE.ContributoENPAMMensile.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE122.DatiRitenutaType();
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE122.TipoRitenutaType.RT05;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(CertificazioneFE.ContributoENPAMMensile.Value, 2));
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(coeffiinvenpam);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = ClasseFE122.CausalePagamentoType.ZO;
                    RitenuteProgress++;
                }
                // The adjustment ENPAM contribution uses the same RT05 type as the monthly one.
                // With both present, the array holds two RT05 rows that differ only in amount.
                if (!CertificazioneFE.ContributoENPAMConguaglio.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE122.DatiRitenutaType();
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE122.TipoRitenutaType.RT05;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(CertificazioneFE.ContributoENPAMConguaglio.Value, 2));
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(coeffiinvenpam);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = ClasseFE122.CausalePagamentoType.ZO;
                    RitenuteProgress++;
                }

                // A fund row is written only when both bridator percentage and bridator amount are non-zero.
                // The second fund is considered only inside this block, so it is never emitted
                // without the first one.
                if ((!CertificazioneFE.PercentualeContributoCassa.IsNullOrZero() && !CertificazioneFE.ContributoCassa.IsNullOrZero()))
                {
                    // Row count for DatiCassaPrevidenziale: 1, or 2 when the second fund's
                    // percentage and amount are both non-zero. The same test further down decides
                    // whether index 1 is filled.
                    int conttotca = 1;
                    if ((!CertificazioneFE.PercentualeContributoCassa02.IsNullOrZero() && !CertificazioneFE.ContributoCassa02.IsNullOrZero()))
                        conttotca++;
                    datiGeneraliDocumento.DatiCassaPrevidenziale = new ClasseFE122.DatiCassaPrevidenzialeType[conttotca];
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0] = new ClasseFE122.DatiCassaPrevidenzialeType();
                    // TipoCassaPrevidenza must be the exact name of a TipoCassaType member, or
                    // Enum.Parse throws.
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa = (ClasseFE122.TipoCassaType)Enum.Parse(typeof(ClasseFE122.TipoCassaType), CertificazioneFE.TipoCassaPrevidenza);
                    // .Value is reached only after the IsNullOrZero check above, so
                    // PercentualeContributoCassa is non-null here.
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa = CertificazioneFE.PercentualeContributoCassa.Value;
                    // The fund amount is copied as it is, without Arrotonda, unlike the Enasarco
                    // and ENPAM amounts.
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa = CertificazioneFE.ContributoCassa;
                    // XmlSerializer writes an optional value-type element only when bridator *Specified
                    // flag is true. Without the flag, ImponibileCassa is left out of the XML.
                    if (!CertificazioneFE.BaseImponibileCassa.IsNullOrZero())
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].ImponibileCassa = CertificazioneFE.BaseImponibileCassa.Value;
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].ImponibileCassaSpecified = true;
                    }
                    // A single VAT code is loaded and used for both fund rows. Bridator rate,
                    // withholding flag and nature therefore apply to the second fund too.
                    LibreriaContabilita.Model.Codiciiva ardvp2 = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(CertificazioneFE.CodiceIva);
                    // AliquotaIVA is always assigned, with an explicit 0.00 when the VAT code's
                    // rate is null or zero.
                    if (!ardvp2.Aliquota.IsNullOrZero())
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA = ardvp2.Aliquota.Value;
                    else
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA = 0.00m;
                    // The fund row is marked as subject to withholding only when the VAT code
                    // enables withholding calculation and the certification has a non-zero
                    // RitenutaAcconto. Otherwise Ritenuta and its Specified flag are not touched.
                    if (ardvp2.swCalcoloRitenuta == true && !CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].Ritenuta = ClasseFE122.RitenutaType.SI;
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].RitenutaSpecified = true;
                    }

                    // Natura is set only when the VAT code has a non-empty nature. That text must
                    // match a NaturaType member name exactly, or Enum.Parse throws.
                    if (!String.IsNullOrEmpty(ardvp2.Natura))
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura = (ClasseFE122.NaturaType)Enum.Parse(typeof(ClasseFE122.NaturaType), ardvp2.Natura);
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified = true;
                    }

                    // Repeats the sizing test, so this block runs exactly when index 1 exists.
                    if ((!CertificazioneFE.PercentualeContributoCassa02.IsNullOrZero() && !CertificazioneFE.ContributoCassa02.IsNullOrZero()))
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1] = new ClasseFE122.DatiCassaPrevidenzialeType();
                        // TipoCassaPrevidenza02 must name a TipoCassaType member exactly, like the
                        // first fund's type.
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1].TipoCassa = (ClasseFE122.TipoCassaType)System.Enum.Parse(typeof(ClasseFE122.TipoCassaType), CertificazioneFE.TipoCassaPrevidenza02);
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1].AlCassa = CertificazioneFE.PercentualeContributoCassa02.Value;
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1].ImportoContributoCassa = CertificazioneFE.ContributoCassa02;

                        // As for the first fund, ImponibileCassa and its Specified flag are
                        // written only for a non-zero second base.
                        if (!CertificazioneFE.BaseImponibileCassa02.IsNullOrZero())
                        {
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].ImponibileCassa = CertificazioneFE.BaseImponibileCassa02.Value;
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].ImponibileCassaSpecified = true;
                        }

                        // Same rate logic as the first row: 0.00 when the shared VAT code's rate
                        // is null or zero.
                        if (!ardvp2.Aliquota.IsNullOrZero())
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].AliquotaIVA = ardvp2.Aliquota.Value;
                        else
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].AliquotaIVA = 0.00m;
                        // The second row's withholding flag uses the same two conditions as the
                        // first, so both rows always carry the same Ritenuta setting.
                        if (ardvp2.swCalcoloRitenuta == true && !CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                        {
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].Ritenuta = ClasseFE122.RitenutaType.SI;
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].RitenutaSpecified = true;
                        }

                        if (!String.IsNullOrEmpty(ardvp2.Natura))
                        {
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].Natura = (ClasseFE122.NaturaType)Enum.Parse(typeof(ClasseFE122.NaturaType), ardvp2.Natura);
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].NaturaSpecified = true;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same steps as the ClasseFE122 overload, applied to the ClasseFE123 types. Each
        /// Enum.Parse call checks its string against the ClasseFE123 enum of that name.
        /// </summary>
        private void Certificazione(ClasseFE123.DatiGeneraliDocumentoType datiGeneraliDocumento)
        {
            // As in the other overload, 100 is the divisor for the Enasarco base calculation and 4
            // is the fixed ENPAM rate.
            int Tasasp100 = 100;
            int coeffiinvenpam = 4;
            // With no certification Id there is no output, and both arrays stay as the caller left
            // them.
            if (CertificazioneFE.Id != 0)
            {
                // Count first, then fill, with RitenuteProgress as the next free index. The four
                // tests must match between the two passes.
                int NumeroRitenute = 0;
                int RitenuteProgress = 0;
                if (!CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                    NumeroRitenute++;
                if (!CertificazioneFE.Enasarco.IsNullOrZero())
                    NumeroRitenute++;
                if (!CertificazioneFE.ContributoENPAMMensile.IsNullOrZero())
                    NumeroRitenute++;
                if (!CertificazioneFE.ContributoENPAMConguaglio.IsNullOrZero())
                    NumeroRitenute++;
                // The array is allocated only for at least one withholding. Every fill branch
                // below is guarded by one of the counted tests, so none runs on a null array.
                if (NumeroRitenute != 0)
                    datiGeneraliDocumento.DatiRitenuta = new ClasseFE123.DatiRitenutaType[NumeroRitenute];
                if (!CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE123.DatiRitenutaType();
                    // RT01 or RT02 is chosen from AziendaCorrente's subject type, as in the
                    // ClasseFE122 overload.
                    if (GestioneAnagrafica.Varie.PersonaFisica(AziendaCorrente.DatiAnagrafici.TipoSoggetto))
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE123.TipoRitenutaType.RT01;
                    else
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE123.TipoRitenutaType.RT02;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(CertificazioneFE.RitenutaAcconto);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(CertificazioneFE.PercentualeRitenutaAcconto);
                    // An unknown or null Causale makes Enum.Parse throw after the row has been
                    // created, leaving the document half built.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = (ClasseFE123.CausalePagamentoType)Enum.Parse(typeof(ClasseFE123.CausalePagamentoType), CertificazioneFE.Causale);
                    RitenuteProgress++;
                }
                if (!CertificazioneFE.Enasarco.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE123.DatiRitenutaType();
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE123.TipoRitenutaType.RT04;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(CertificazioneFE.Enasarco.Value, 2));
                    // Example with a base: PercentualeEnasarco 20 and BaseImponibileEnasarco 500
                    // give 20 * 500 / 100 = 100.00 as AliquotaRitenuta. With no base, the
                    // percentage itself is written, not passed through Arrotonda.
                    if (!CertificazioneFE.BaseImponibileEnasarco.IsNullOrZero())
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(((CertificazioneFE.PercentualeEnasarco * CertificazioneFE.BaseImponibileEnasarco) / Tasasp100).Value, 2));
                    else
                        datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(CertificazioneFE.PercentualeEnasarco);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = ClasseFE123.CausalePagamentoType.ZO;
                    RitenuteProgress++;
                }
                if (!CertificazioneFE.ContributoENPAMMensile.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE123.DatiRitenutaType();
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE123.TipoRitenutaType.RT05;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(CertificazioneFE.ContributoENPAMMensile.Value, 2));
                    // Both ENPAM rows take the constant 4 as their rate, not a value from
                    // CertificazioneFE.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(coeffiinvenpam);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = ClasseFE123.CausalePagamentoType.ZO;
                    RitenuteProgress++;
                }
                if (!CertificazioneFE.ContributoENPAMConguaglio.IsNullOrZero())
                {
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress] = new ClasseFE123.DatiRitenutaType();
                    // Second RT05 row, for the adjustment contribution. The array order is
                    // acconto, Enasarco, monthly ENPAM, adjustment ENPAM, with absent entries
                    // skipped.
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].TipoRitenuta = ClasseFE123.TipoRitenutaType.RT05;
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].ImportoRitenuta = ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(CertificazioneFE.ContributoENPAMConguaglio.Value, 2));
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].AliquotaRitenuta = ImpostaValore(coeffiinvenpam);
                    datiGeneraliDocumento.DatiRitenuta[RitenuteProgress].CausalePagamento = ClasseFE123.CausalePagamentoType.ZO;
                    RitenuteProgress++;
                }

                // The second fund is read only when the first has both percentage and amount, so a
                // record with only the second fund filled produces no fund rows.
                if ((!CertificazioneFE.PercentualeContributoCassa.IsNullOrZero() && !CertificazioneFE.ContributoCassa.IsNullOrZero()))
                {
                    // 1 or 2 rows, decided by the same test that guards index 1 below.
                    int conttotca = 1;
                    if ((!CertificazioneFE.PercentualeContributoCassa02.IsNullOrZero() && !CertificazioneFE.ContributoCassa02.IsNullOrZero()))
                        conttotca++;
                    datiGeneraliDocumento.DatiCassaPrevidenziale = new ClasseFE123.DatiCassaPrevidenzialeType[conttotca];
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0] = new ClasseFE123.DatiCassaPrevidenzialeType();
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa = (ClasseFE123.TipoCassaType)Enum.Parse(typeof(ClasseFE123.TipoCassaType), CertificazioneFE.TipoCassaPrevidenza);
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa = CertificazioneFE.PercentualeContributoCassa.Value;
                    datiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa = CertificazioneFE.ContributoCassa;
                    if (!CertificazioneFE.BaseImponibileCassa.IsNullOrZero())
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].ImponibileCassa = CertificazioneFE.BaseImponibileCassa.Value;
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].ImponibileCassaSpecified = true;
                    }
                    LibreriaContabilita.Model.Codiciiva ardvp2 = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(CertificazioneFE.CodiceIva);
                    if (!ardvp2.Aliquota.IsNullOrZero())
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA = ardvp2.Aliquota.Value;
                    else
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA = 0.00m;
                    // Ritenuta SI requires both swCalcoloRitenuta true on the VAT code and a
                    // non-zero RitenutaAcconto.
                    if (ardvp2.swCalcoloRitenuta == true && !CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].Ritenuta = ClasseFE123.RitenutaType.SI;
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].RitenutaSpecified = true;
                    }
                    if (!String.IsNullOrEmpty(ardvp2.Natura))
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura = (ClasseFE123.NaturaType)Enum.Parse(typeof(ClasseFE123.NaturaType), ardvp2.Natura);
                        datiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified = true;
                    }

                    // Second fund row, built with the same rules as the first but from the fields
                    // ending in 02.
                    if ((!CertificazioneFE.PercentualeContributoCassa02.IsNullOrZero() && !CertificazioneFE.ContributoCassa02.IsNullOrZero()))
                    {
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1] = new ClasseFE123.DatiCassaPrevidenzialeType();
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1].TipoCassa = (ClasseFE123.TipoCassaType)System.Enum.Parse(typeof(ClasseFE123.TipoCassaType), CertificazioneFE.TipoCassaPrevidenza02);
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1].AlCassa = CertificazioneFE.PercentualeContributoCassa02.Value;
                        datiGeneraliDocumento.DatiCassaPrevidenziale[1].ImportoContributoCassa = CertificazioneFE.ContributoCassa02;
                        if (!CertificazioneFE.BaseImponibileCassa02.IsNullOrZero())
                        {
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].ImponibileCassa = CertificazioneFE.BaseImponibileCassa02.Value;
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].ImponibileCassaSpecified = true;
                        }
                        // The second row also takes its VAT rate from ardvp2, with 0.00 for a null
                        // or zero rate.
                        if (!ardvp2.Aliquota.IsNullOrZero())
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].AliquotaIVA = ardvp2.Aliquota.Value;
                        else
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].AliquotaIVA = 0.00m;
                        if (ardvp2.swCalcoloRitenuta == true && !CertificazioneFE.RitenutaAcconto.IsNullOrZero())
                        {
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].Ritenuta = ClasseFE123.RitenutaType.SI;
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].RitenutaSpecified = true;
                        }
                        if (!String.IsNullOrEmpty(ardvp2.Natura))
                        {
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].Natura = (ClasseFE123.NaturaType)Enum.Parse(typeof(ClasseFE123.NaturaType), ardvp2.Natura);
                            datiGeneraliDocumento.DatiCassaPrevidenziale[1].NaturaSpecified = true;
                        }
                    }
                }
            }
        }
    }
}

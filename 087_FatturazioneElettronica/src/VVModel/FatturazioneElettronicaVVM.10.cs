/*
 * Fills the header of an electronic invoice object in one pass: transmission data first, then the
 * supplier block, then the customer block, and finally ImpostaTerzoIntermediario. The transmitter
 * and recipient come from the year settings in FEAnno, the recipient code in CodicePA and the PEC
 * address in EmailPEc. The parties come from the current company, AziendaCorrente, and the
 * counterparty, CliforFE. A self-billing test on CliforFE, Provenienza and DatiFe swaps the two,
 * making the counterparty the supplier and the company the customer. Tax ids, names and addresses
 * are built by ImpostaIdFiscaleIVA122, ImpostaDatiAnagrafici122 and ImpostaIndirizzo122, and extra
 * records are loaded through provider.
 */
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.Model;
using GestioneAnagrafica;
using Libreria;
using LibreriaWS.WSAttivazioni;
using System;
using System.Linq;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.ClasseFE122;
using Varie = GestioneAnagrafica.Varie;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Expects CliforFE, AziendaCorrente and DatiAnnualiFE to be loaded with their
        /// DatiAnagrafici before the call. It also rewrites the CodicePA field, so later readers of
        /// that field see the normalised value.
        /// </summary>
        private void ImpostaTestata(FatturaElettronicaType fe)
        {

            // A fresh header replaces any existing one, so nothing set earlier on
            // fe.FatturaElettronicaHeader survives this call.
            fe.FatturaElettronicaHeader = new FatturaElettronicaHeaderType();
            fe.FatturaElettronicaHeader.DatiTrasmissione = new DatiTrasmissioneType();
            fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente = new IdFiscaleType();


            // When year settings exist and swSoloXml is not true, only the "AI" and "EI" portals
            // set a transmitter. Any other Portale value leaves IdTrasmittente as an empty object
            // and ContattiTrasmittente as it was.
            if (FEAnno != null && (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false))
            {
                switch (FEAnno.Portale)
                {
                    case "AI":
                        // Fixed country and code for this portal as transmitter; its contacts are
                        // cleared.
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    case "EI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                }
            }
            else
            {
                // Reached when FEAnno is null or swSoloXml is true. A null FEAnno gives a null
                // Portale, which a string switch sends to default, so the company then becomes its
                // own transmitter.
                switch (FEAnno?.Portale)
                {
                    case "AI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    case "EI":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    case "TS":
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "01641790702";
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                        break;
                    default:
                        // In the default case the company transmits itself and bridator own fiscal code
                        // becomes the transmitter id.
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = LeggiNazione(AziendaCorrente.DatiAnagrafici.ComuneLegale, AziendaCorrente.DatiAnagrafici.CodiceIso2);
                        fe.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = AziendaCorrente.DatiAnagrafici.CodiceFiscale;
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = new ContattiTrasmittenteType();
                        // The phone is copied only if it is not blank and its untrimmed length is
                        // at least 5. The email goes through ctrCRLF unconditionally, even when
                        // empty.
                        if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono) && !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono.Trim()) && AziendaCorrente.DatiAnagrafici.Telefono.Length >= 5)
                            fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente.Telefono = AziendaCorrente.DatiAnagrafici.Telefono;
                        fe.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente.Email = ctrCRLF(AziendaCorrente.DatiAnagrafici.Email);
                        break;
                }

            }

            // Placeholder codes are dropped: a code containing "000", or "XXX" in any case,
            // becomes empty, e.g. "0000000" or "xxxxxxx". The field itself is changed, so the
            // cleared value persists after this method.
            if (!string.IsNullOrEmpty(CodicePA) && (CodicePA.Contains("000") || CodicePA.ToUpper().Contains("XXX")))
                CodicePA = string.Empty;
            if (!string.IsNullOrEmpty(CodicePA))
                CodicePA = CodicePA.ToUpper();


            // A 6-character code selects FPA12. "ZZZZZZ" means no office code, so the PEC is used
            // with "0000000". With "ZZZZZZ" and no PEC, CodiceDestinatario stays unset.
            if (!string.IsNullOrEmpty(CodicePA) && CodicePA.Length == 6)
            {
                fe.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = FormatoTrasmissioneType.FPA12;
                if (CodicePA != "ZZZZZZ")
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = CodicePA;
                else if (!string.IsNullOrEmpty(EmailPEc))
                {
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = "0000000";
                    fe.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario = ctrCRLF(EmailPEc);
                }
            }
            else
            {
                // Any other length selects FPR12, and a non-empty code such as a 7-character one
                // is copied as it is.
                fe.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = FormatoTrasmissioneType.FPR12;
                if (!string.IsNullOrEmpty(CodicePA))
                {
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = CodicePA;
                }
                else
                {
                    fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = "0000000";
                    // With no code, a ComuneLegale starting with "Z" turns the recipient into
                    // "XXXXXXX" and skips the PEC. Otherwise the PEC is added when present.
                    // ComuneLegale must not be null here.
                    if (CliforFE.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                    {
                        fe.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = "XXXXXXX";
                    }
                    else
                    {
                        if (!string.IsNullOrEmpty(EmailPEc))
                            fe.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario = ctrCRLF(EmailPEc);
                    }

                }
            }


            // versione mirrors the chosen format, so it must be assigned after the branches above.
            fe.versione = fe.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione;

            fe.FatturaElettronicaHeader.CedentePrestatore = new CedentePrestatoreType();
            fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici = new DatiAnagraficiCedenteType();


            // Self-billing test. The same condition is repeated for the customer block below, and
            // the two must stay identical or one party would fill both roles.
            if (CliforFE.swAutofattura == true || Provenienza == "CON" || (Provenienza == "HTL" && DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
            {
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA122(CliforFE.DatiAnagrafici);
                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale = CliforFE.DatiAnagrafici.CodiceFiscale;
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici122(CliforFE.DatiAnagrafici);

                // Only "CON" sets the tax regime on the swapped supplier. The other self-billing
                // cases leave RegimeFiscale at bridator default. Enum.Parse throws if FERegimeFiscale
                // is null or is not a RegimeFiscaleType name.
                if (Provenienza == "CON")
                    fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale = (RegimeFiscaleType)Enum.Parse(typeof(RegimeFiscaleType), DatiAnnualiFE.FERegimeFiscale);

                fe.FatturaElettronicaHeader.CedentePrestatore.Sede = ImpostaIndirizzo122(CliforFE.DatiAnagrafici);

                // Contatti is created when any of phone, fax or email is non-empty. Phone and fax
                // are kept only if their trimmed length is at least 5, so " 123 " is dropped.
                // Contatti can therefore end up with only an email, or with nothing.
                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Telefono) ||
                    !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.NumeroFax) ||
                    !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Email))
                {
                    fe.FatturaElettronicaHeader.CedentePrestatore.Contatti = new ContattiType();

                    if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Telefono) &&
                        !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Telefono.Trim()) &&
                        CliforFE.DatiAnagrafici.Telefono.Trim().Length >= 5)
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono = CliforFE.DatiAnagrafici.Telefono.Trim();

                    if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.NumeroFax) &&
                        !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.NumeroFax.Trim()) &&
                        CliforFE.DatiAnagrafici.NumeroFax.Trim().Length >= 5)
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax = CliforFE.DatiAnagrafici.NumeroFax.Trim();

                    if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Email))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email = ctrCRLF(CliforFE.DatiAnagrafici.Email);
                }
            }
            else
            {
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA122(AziendaCorrente.DatiAnagrafici);
                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale = AziendaCorrente.DatiAnagrafici.CodiceFiscale;
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici122(AziendaCorrente.DatiAnagrafici);
                // Enum.Parse throws when FERegimeFiscale is null or not a RegimeFiscaleType name,
                // which aborts the whole header.
                fe.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale = (RegimeFiscaleType)Enum.Parse(typeof(RegimeFiscaleType), DatiAnnualiFE.FERegimeFiscale);
                fe.FatturaElettronicaHeader.CedentePrestatore.Sede = ImpostaIndirizzo122(AziendaCorrente.DatiAnagrafici);

                // When flagged, the company's stable organisation address is read through provider
                // using its IdAnagrafica.
                if (AziendaCorrente.swDomicilioStabileOrganizzazione == true)
                {
                    DatiAnagrafici ana = provider.GetStabileOrganizzazione(AziendaCorrente.IdAnagrafica);
                    fe.FatturaElettronicaHeader.CedentePrestatore.StabileOrganizzazione = ImpostaIndirizzo122(ana);
                }

                // REA data is written only for TipoSoggetto "02" to "06". Share capital is added
                // only for "06", and only when CapitalprineVane is neither null nor zero. Each
                // Specified flag is set together with its value so the optional element is
                // serialized.
                if (AziendaCorrente.DatiAnagrafici.TipoSoggetto == "02" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "03" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "04" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "05" ||
                    AziendaCorrente.DatiAnagrafici.TipoSoggetto == "06")
                {
                    fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA = new IscrizioneREAType();
                    fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.Ufficio = AziendaCorrente.CameraCommercio;
                    fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.NumeroREA = AziendaCorrente.NumeroIscrizioneRegistro;
                    if (!AziendaCorrente.CapitalprineVane.IsNullOrZero() && AziendaCorrente.DatiAnagrafici.TipoSoggetto == "06")
                    {
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.CapitalprineVane = AziendaCorrente.CapitalprineVane.ToDecimal();
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.CapitalprineVaneSpecified = true;
                    }
                    // These FormaGiuridica codes choose SM or SU. Any other code leaves SocioUnico
                    // and its Specified flag as the new object has them.
                    if (AziendaCorrente.FormaGiuridica == "1.3.20" || AziendaCorrente.FormaGiuridica == "22493")
                    {
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnico = SocioUnicoType.SM;
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnicoSpecified = true;
                    }
                    if (AziendaCorrente.FormaGiuridica == "1.3.30" || AziendaCorrente.FormaGiuridica == "22494")
                    {
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnico = SocioUnicoType.SU;
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.SocioUnicoSpecified = true;
                    }
                    // StatoSocieta 3 maps to LS, and every other value maps to LN, so
                    // StatoLiquidazione is always set inside this block.
                    if (AziendaCorrente.StatoSocieta == 3)
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.StatoLiquidazione = StatoLiquidazioneType.LS;
                    else
                        fe.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.StatoLiquidazione = StatoLiquidazioneType.LN;

                }

                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono) ||
                    !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.NumeroFax) ||
                    !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Email))
                {
                    fe.FatturaElettronicaHeader.CedentePrestatore.Contatti = new ContattiType();

                    // Here the length test trims, but the stored phone and fax are the untrimmed
                    // values, unlike the counterparty branch above.
                    if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono) &&
                        !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Telefono.Trim()) &&
                        AziendaCorrente.DatiAnagrafici.Telefono.Trim().Length >= 5)
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono = AziendaCorrente.DatiAnagrafici.Telefono;

                    if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.NumeroFax) &&
                        !string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.NumeroFax.Trim()) &&
                        AziendaCorrente.DatiAnagrafici.NumeroFax.Trim().Length >= 5)
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax = AziendaCorrente.DatiAnagrafici.NumeroFax;

                    if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Email))
                        fe.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email = ctrCRLF(AziendaCorrente.DatiAnagrafici.Email);
                }
            }
            // The reference from DatiFe takes precedence. The counterparty's
            // FERiferimentoAmministrativo is only a fallback, and it is read from CliforFE in both
            // the normal and the self-billing case.
            if (DatiFe != null && !string.IsNullOrEmpty(DatiFe.RiferimentoAmministrativo))
                fe.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione = ctrDescrizione(DatiFe.RiferimentoAmministrativo);
            if (string.IsNullOrEmpty(fe.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione) && !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FERiferimentoAmministrativo))
                fe.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione = ctrDescrizione(CliforFE.DatiAnagrafici.FERiferimentoAmministrativo);

            fe.FatturaElettronicaHeader.CessionarioCommittente = new CessionarioCommittenteType();
            fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici = new DatiAnagraficiCessionarioType();


            // Same self-billing condition as above; here the company becomes the customer.
            if (CliforFE.swAutofattura == true || Provenienza == "CON" || (Provenienza == "HTL" && DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
            {
                // IdFiscaleIVA is added only when the party has a VAT number or a ComuneLegale
                // starting with "Z". Otherwise the party is identified only by CodiceFiscale when
                // present.
                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.PartitaIva) || AziendaCorrente.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA122(AziendaCorrente.DatiAnagrafici);
                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale = AziendaCorrente.DatiAnagrafici.CodiceFiscale;
                fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici122(AziendaCorrente.DatiAnagrafici);
                fe.FatturaElettronicaHeader.CessionarioCommittente.Sede = ImpostaIndirizzo122(AziendaCorrente.DatiAnagrafici);
            }
            else
            {
                // Normal case: the counterparty is the customer, with the same IdFiscaleIVA rule
                // as the self-billing branch.
                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.PartitaIva) || CliforFE.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA = ImpostaIdFiscaleIVA122(CliforFE.DatiAnagrafici);
                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.CodiceFiscale))
                    fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale = CliforFE.DatiAnagrafici.CodiceFiscale;
                fe.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica = ImpostaDatiAnagrafici122(CliforFE.DatiAnagrafici);
                fe.FatturaElettronicaHeader.CessionarioCommittente.Sede = ImpostaIndirizzo122(CliforFE.DatiAnagrafici);


                // The counterparty's stable organisation is loaded the same way, by
                // CliforFE.IdAnagrafica.
                if (CliforFE.swDomicilioStabileOrganizzazione == true)
                {
                    DatiAnagrafici ana = provider.GetStabileOrganizzazione(CliforFE.IdAnagrafica);
                    fe.FatturaElettronicaHeader.CessionarioCommittente.StabileOrganizzazione = ImpostaIndirizzo122(ana);
                }

                // A non-null, non-zero IdRappresentanteFiscale loads the representative through
                // provider.GetAnagrafica. Value is read only after that check.
                if (!CliforFE.IdRappresentanteFiscale.IsNullOrZero())
                {
                    DatiAnagrafici ana = provider.GetAnagrafica(CliforFE.IdRappresentanteFiscale.Value);

                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale = new RappresentanteFiscaleCessionarioType();
                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.IdFiscaleIVA = ImpostaIdFiscaleIVA122(ana);
                    // Items and ItemsElementName are parallel arrays of three slots: 0 for Nome, 1
                    // for Denominazione, 2 for Cognome. A slot's value and its element name must
                    // be written at the same index.
                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items = new string[3];
                    fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName = new ItemsChoiceType1[3];

                    // A natural person other than TipoSoggetto "02" fills slots 0 and 2. Everyone
                    // else fills only slot 1. Unused slots stay null in Items and at the enum
                    // default in ItemsElementName.
                    if (Varie.PersonaFisica(ana.TipoSoggetto) && ana.TipoSoggetto != "02")
                    {
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items[2] = ana.Cognome;
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName[2] = ItemsChoiceType1.Cognome;

                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items[0] = ana.Nome;
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName[0] = ItemsChoiceType1.Nome;
                    }
                    else
                    {
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.Items[1] = ana.RagionprineVane;
                        fe.FatturaElettronicaHeader.CessionarioCommittente.RappresentanteFiscale.ItemsElementName[1] = ItemsChoiceType1.Denominazione;
                    }
                }
            }

            // The third-party intermediary step runs last, after both parties have been set.
            fe = ImpostaTerzoIntermediario(fe);
        }

    }
}

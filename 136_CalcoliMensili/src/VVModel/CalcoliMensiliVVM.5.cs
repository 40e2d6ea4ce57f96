using CalcoliMensili.DataAccess;
using CalcoliMensili.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;

namespace CalcoliMensili.VVModel
{
    public partial class CalcoliMensiliVVM: INotifyPropertyChanged
    {
        #region INotifyPropertyChanged

        /// <summary>
        /// Adds to or creates one return line and accumulates bridator counts and amounts. When all four
        /// values are null, nothing is added, not even an empty line.
        /// </summary>
        void AggiungiDettagliodm(ObservableCollection<Dettagliodm> ListaDettagliodm, string quadro, string codice, string qualifica1, string qualifica2, string qualifica3, string tipocontribuzione, int? dipendenti, int? valore, int? imponibile, decimal? importo)
        {
            if (dipendenti == null && valore == null && imponibile == null && importo == null) return;

            Codicidm lineadm = null;
            // Without a quadro, the code must exist in ListaCodicidm, because First throws
            // otherwise. With a quadro, a temporary definition is built instead, and quadro B asks
            // for all the counters.
            if (quadro == null) lineadm = ListaCodicidm.First(x => x.Codice == codice);
            else
            {
                lineadm = new Codicidm { Quadro = quadro, Codice = codice, swFlagRichiesta4 = true };
                if (quadro == "B") { lineadm.swFlagRichiesta1 = true; lineadm.swFlagRichiesta2 = true; lineadm.swFlagRichiesta3 = true; }
            }
            Dettagliodm dettaglio = null;
            // Without qualifica1, lines are matched by code alone. Otherwise all the qualifiers
            // and the contribution type must match too.
            if (string.IsNullOrEmpty(qualifica1)) dettaglio = ListaDettagliodm.FirstOrDefault(x => x.Codice == codice);
            else dettaglio = ListaDettagliodm.FirstOrDefault(x => x.Codice == codice && x.Qualifica1 == qualifica1 && x.Qualifica2 == qualifica2 && x.Qualifica3 == qualifica3 && x.TipoContribuzione == tipocontribuzione);
            if (dettaglio == null)
            {
                dettaglio = new Dettagliodm() { Quadro = lineadm.Quadro, Codice = lineadm.Codice };
                dettaglio.Qualifica1 = qualifica1;
                dettaglio.Qualifica2 = qualifica2;
                dettaglio.Qualifica3 = qualifica3;
                dettaglio.TipoContribuzione = tipocontribuzione;
                ListaDettagliodm.Add(dettaglio);
            }

            if (lineadm.Quadro == "B")
            {
                if (lineadm.swFlagRichiesta1.GetValueOrDefault())
                {
                    // Each call counts at least one employee when no count, or a zero count, is
                    // passed.
                    if (dipendenti != null && dipendenti != 0) dettaglio.Dipendenti += dipendenti.Value;
                    else dettaglio.Dipendenti += 1;
                }
                if (lineadm.swFlagRichiesta2.GetValueOrDefault() && valore != null) dettaglio.Valore += valore.Value;
                if (lineadm.swFlagRichiesta3.GetValueOrDefault() && imponibile != null) dettaglio.Imponibile += imponibile.Value;
                // The rate is a percentage of the taxable amount in this call, not of the total.
                // For example, importo 92 on imponibile 1000 gives 9.2. It is skipped when either
                // value is null or zero, which also avoids dividing by zero.
                if (!FunzioniNumeriche.IsNullOrZero(imponibile) && !FunzioniNumeriche.IsNullOrZero(importo))
                    dettaglio.Aliquota = Math.Round((importo.Value / imponibile.Value * 100), 2);
            }
            // The amount is added for every quadro, not only B.
            if (importo != null) dettaglio.Importo += importo.Value;
        }

        void ControlloCodicedm(Posizioni posizione, Uniemensdipendenti dipendente, string codicedm, Cedolini cedolino, Cedolinicorpo cedentry)
        {
            bool swgestito = false;
            // Codes are trimmed and upper-cased first, so " 0023" and "23" land on the same case
            // below. Codes shorter than two characters cannot be used, because the second switch
            // takes the first two characters.
            codicedm = codicedm.Trim().ToUpper();
            switch (codicedm)
            {
                case "23":
                case "0023":

                    // The amount goes to the field only when no entity of type 1218 is active.
                    // Otherwise the code falls through to the generic tag handling.
                    if (AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1218) == null)
                    {
                        dipendente.LavPensionatoQuotaFPLD = AggiungiValore(dipendente.LavPensionatoQuotaFPLD, cedentry.Prodotto);
                        swgestito = true;
                    }
                    break;
                case "52":
                case "0052":
                    // Lines with TipoCompetenza "T" reduce the indemnity instead of adding to it.
                    if (cedentry.Voce.TipoCompetenza != "T") dipendente.MalattiaIndennita = AggiungiValore(dipendente.MalattiaIndennita, cedentry.Prodotto);
                    else dipendente.MalattiaIndennita = SottraiValore(dipendente.MalattiaIndennita, cedentry.Prodotto);
                    // A total that nets to zero is stored as null rather than 0.
                    if (FunzioniNumeriche.IsNullOrZero(dipendente.MalattiaIndennita)) dipendente.MalattiaIndennita = null;
                    swgestito = true;
                    break;
                case "35":
                case "0035":
                    dipendente.ANFAssegniCorrenti = AggiungiValore(dipendente.ANFAssegniCorrenti, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "53":
                case "0053":
                    // The pay line is split between two bands. The residual share goes to the
                    // first band and the rest to the second. For example, Prodotto 500 with
                    // ResiduoRateo 200 gives 200 and 300. A band whose share is zero or null is
                    // left untouched.
                    decimal? valore1 = cedentry.ResiduoRateo;
                    decimal? valore2 = FunzioniNumeriche.SottraiValore(cedentry.Prodotto, cedentry.ResiduoRateo);
                    if (!FunzioniNumeriche.IsNullOrZero(valore1)) dipendente.MaternitaIndennita1Fascia = AggiungiValore(dipendente.MaternitaIndennita1Fascia, valore1);
                    if (!FunzioniNumeriche.IsNullOrZero(valore2)) dipendente.MaternitaIndennita2Fascia = AggiungiValore(dipendente.MaternitaIndennita2Fascia, valore2);
                    swgestito = true;
                    break;
                case "54":
                case "0054":
                    dipendente.MalattiaIndennita8788 = AggiungiValore(dipendente.MalattiaIndennita8788, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "D800":
                    dipendente.MaternitaIndennitaAllattamento = AggiungiValore(dipendente.MaternitaIndennitaAllattamento, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L000":
                    dipendente.LavPensionatoRimborso = AggiungiValore(dipendente.LavPensionatoRimborso, cedentry.Prodotto);
                    ProspettoContabileAggiungi(prospettocorrente, "SA", (byte?)3, (short)19, false, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L050":
                    // The amount is accumulated only for periods before April 2023. The code
                    // counts as handled in every period, so from then on it never becomes a tag.
                    if (AnnoCorrente<2023 || (AnnoCorrente == 2023 && MeseCorrente < 4)) dipendente.MaternitaIndennitaCongedoPar = AggiungiValore(dipendente.MaternitaIndennitaCongedoPar, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L070":
                    dipendente.TipoLavoratoreStatistico = "CS01";
                    break;
                case "M053":
                    dipendente.MaternitaIndennita1Fascia = AggiungiValore(dipendente.MaternitaIndennita1Fascia, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L042":
                    swgestito = true;
                    break;
            }
            // The first switch has already run. A code such as "L070" sets bridator field there and
            // leaves swgestito false, so it can still be registered as a tag further down.
            switch (codicedm.Substring(0, 2))
            {
                // The inner Substring(2, 2) needs at least four characters. Codes H401 to H421 add
                // to the current amount and H431 to H451 add to the arrears, and both overwrite
                // the region code with the latest one.
                case "H4": if (string.Compare(codicedm.Substring(2, 2), "01") >= 0 && string.Compare(codicedm.Substring(2, 2), "21") <= 0)
                    {
                        dipendente.LavDivAbileCodiceRegione = "H" + codicedm.Substring(2, 2);
                        dipendente.LavDivAbileImportoCorrente = AggiungiValore(dipendente.LavDivAbileImportoCorrente, cedentry.Prodotto);
                        swgestito = true;
                    }
                    if (string.Compare(codicedm.Substring(2, 2), "31") >= 0 && string.Compare(codicedm.Substring(2, 2), "51") <= 0)
                    {
                        dipendente.LavDivAbileCodiceRegione = "H" + codicedm.Substring(2, 2);
                        dipendente.LavDivAbileImportoArretrato = AggiungiValore(dipendente.LavDivAbileImportoArretrato, cedentry.Prodotto);
                        swgestito = true;
                    }
                    break;
            }

            if (!swgestito)
            {
                var codice = ListaCodicidm.FirstOrDefault(x => x.Codice == codicedm);
                if (codice == null || codice.IndiceTag == null || codice.IndiceTag == 0) return;
                // Tag indexes of 500 and above belong to the company return, so they go to the
                // position's Denuncia. Lower indexes belong to the employee.
                if (codice.IndiceTag >= 500)
                    RegistraTag(posizione.Denuncia.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, (int?)cedolino.Piede.ImponibilprineVane, cedentry.Prodotto);
                else
                {
                    if (codicedm == "M201") RegistraTag(dipendente.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, provider.GetArretratiCig(cedentry.IdCedolini, cedentry.IdVoce), cedentry.Prodotto);
                    else if (codicedm == "M112")
                    {
                        // M112 is registered with a zero amount. Bridator amount is kept in
                        // ContributoFondoSostitutivo instead.
                        RegistraTag(dipendente.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, (int?)cedolino.Piede.ImponibilprineVane, 0);
                        dipendente.ContributoFondoSostitutivo = FunzioniNumeriche.AggiungiValore(dipendente.ContributoFondoSostitutivo, cedentry.Prodotto);
                    }
                    else
                    {
                        bool inserisci = true;
                        // Year and month are packed as yyyymm, for example 2025*100+7 = 202507.
                        // From that period on, S110 is no longer registered.
                        var AnnoMese = AnnoCorrente * 100 + MeseCorrente;
                        if (codicedm == "S110" && AnnoMese >= 202507) inserisci = false;
                        if (inserisci) RegistraTag(dipendente.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, (int?)cedolino.Piede.ImponibilprineVane, cedentry.Prodotto);
                    }
                }
            }
        }

        /// <summary>
        /// Company-level codes. REDI and REVO are stored in FondoInterprofRevoca instead of as
        /// tags, and every other code becomes a company tag with only an amount.
        /// </summary>
        void ControlloCodicedm(Uniemensazienda denuncia, string codicedm, decimal valore)
        {
            bool eaggiunto = false;
            codicedm = codicedm.Trim().ToUpper();
            switch (codicedm)
            {
                case "REDI":
                case "REVO": denuncia.FondoInterprofRevoca = codicedm; eaggiunto = true; break;
            }
            if (!eaggiunto) RegistraTag(denuncia.Tags, codicedm, 0, 0, 0, valore);
        }

        void RegistraTag(ObservableCollection<Uniemenstag> Tags, string codice, int? valore1, int? valore2, int? valore3, decimal? valore4)
        {
            RegistraTag(Tags, codice, valore1, valore2, valore3, valore4, true);
        }
        /// <summary>
        /// Keeps one tag per Causale in Tags and adds the requested counters to it. It can also
        /// post the amount to the current accounting statement.
        /// </summary>
        void RegistraTag(ObservableCollection<Uniemenstag> Tags, string codice, int? valore1, int? valore2, int? valore3, decimal? valore4, bool swregistraprospetto)
        {
            int segno = -1;
            // These codes are never registered as tags or posted here.
            if (codice == "L024" || codice == "L025" || codice == "L026" || codice == "L094" || codice == "L095"
                || codice == "L096" || codice == "L097" || codice == "L098" || codice == "L099" || codice == "L100"
                || codice == "L558" || codice == "L559" || codice == "ELAM" || codice == "FSTA")
                return;

            var codicecorrente = ListaCodicidm.FirstOrDefault(x => x.Codice == codice);
            if (codicecorrente == null || codicecorrente.IndiceTag == null || codicecorrente.IndiceTag == 0) return;
            var elemento = Tags.FirstOrDefault(x => x.Causale == codice);
            if (elemento == null)
            {
                elemento = new Uniemenstag() { Causale = codicecorrente.Codice, Tipo = codicecorrente.IndiceTag.Value };
                Tags.Add(elemento);
            }
            // A counter is added only when the code's definition asks for it. A null value leaves
            // the counter unchanged.
            if (codicecorrente.swFlagRichiesta1.GetValueOrDefault()) elemento.NumeroDipendenti = AggiungiValore(elemento.NumeroDipendenti, (decimal?)valore1);
            if (codicecorrente.swFlagRichiesta2.GetValueOrDefault()) elemento.Valore = AggiungiValore(elemento.Valore, (decimal?)valore2);
            if (codicecorrente.swFlagRichiesta3.GetValueOrDefault()) elemento.Imponibile = AggiungiValore(elemento.Imponibile, (decimal?)valore3);
            // Quadro D amounts are always added, whatever swFlagRichiesta4 says.
            if (codicecorrente.Quadro == "D") elemento.Importo = AggiungiValore(elemento.Importo, valore4);
            else if (codicecorrente.swFlagRichiesta4.GetValueOrDefault()) elemento.Importo = AggiungiValore(elemento.Importo, valore4);
            if (swregistraprospetto)
            {
                // PF30 is kept as a tag but never posted to the statement. Nothing is posted when
                // there is no current statement either.
                if (elemento.Causale == "PF30") return;

                if (prospettocorrente == null) return;
                if (codicecorrente.IndiceProspetto != null)
                {
                    switch (codicecorrente.IndiceProspetto)
                    {
                        // Indexes 8 and 10 are never posted.
                        case 8:
                        case 10: break;
                        case 2:
                        case 6:
                        case 7:
                        case 9:
                        case 11: 
                            // In this group, quadro D amounts keep their sign and every other
                            // quadro is posted negated. A null amount stays null.
                            if (codicecorrente.Quadro =="D") ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4);
                            else ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4 * segno);
                            break;
                        default:
                            // For other indexes the rule is reversed, so only quadro B keeps bridator
                            // sign.
                            if (codicecorrente.Quadro == "B") ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4);
                            else ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4 * segno);
                            break;
                    }
                }
            }
        }
        /// <summary>
        /// Chooses company or employee tags from the code's IndiceTag, using the same 500 threshold
        /// as above.
        /// </summary>
        void RegistraTag(Posizioni posizione, Uniemensdipendenti dipendente, string codice, int? valore1, int? valore2, int? valore3, decimal? valore4)
        {

            var codicecorrente = ListaCodicidm.FirstOrDefault(x => x.Codice == codice);
            if (codicecorrente == null || codicecorrente.IndiceTag == null || codicecorrente.IndiceTag == 0) return;
            ObservableCollection<Uniemenstag> Tags = null;
            if (codicecorrente.IndiceTag >= 500) Tags = posizione.Denuncia.Tags;
            else 
            {
                Tags = dipendente.Tags;
                if (codice == "M112")
                {
                    dipendente.ContributoFondoSostitutivo = FunzioniNumeriche.AggiungiValore(dipendente.ContributoFondoSostitutivo, valore4);
                    // The M112 amount is moved to ContributoFondoSostitutivo, so the tag receives
                    // zero.
                    valore4 = 0;
                }
            }
            RegistraTag(Tags, codice, valore1, valore2, valore3, valore4);
        }

        #region funzioni importo/int
        /// <summary>
        /// A null addend leaves the origin unchanged, even when the origin is null. A null origin
        /// counts as 0 only when something is added. For example, null+5=5, 5+null=5 and
        /// null+null=null.
        /// </summary>
        decimal? AggiungiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null) valoreorigine = 0;
                valoreorigine = valoreorigine + valoreinsomma.Value;
            }
            return valoreorigine;
        }

        int? AggiungiValore(int? valoreorigine, int? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null) valoreorigine = 0;
                valoreorigine = valoreorigine + valoreinsomma.Value;
            }
            return valoreorigine;
        }
        /// <summary>
        /// Subtracts by adding the negated value, so the same null rules apply.
        /// </summary>
        decimal? SottraiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            int segno = -1;
            valoreorigine = AggiungiValore(valoreorigine, valoreinsomma * segno);
            return valoreorigine;
        }

        int? SottraiValore(int? valoreorigine, int? valoreinsomma)
        {
            valoreorigine = AggiungiValore(valoreorigine, valoreinsomma * -1);
            return valoreorigine;
        }
        #endregion

        internal void AggiornaResoconto()
        {
            OnPropertyChanged("ResoConto");
        }

        #endregion

        /// <summary>
        /// Convenience overloads that pass null for the usage type, usage amount and committente
        /// when they are not supplied.
        /// </summary>
        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate, decimal? importo, int? delegaprefissata)
        {
            AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa, numerorata, numerorate, importo, delegaprefissata, null, null, null);
        }
        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate, decimal? importo, int? delegaprefissata, string committente)
        {
            AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa, numerorata, numerorate, importo, delegaprefissata, null, null,committente);
        }
        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate, decimal? importo, int? delegaprefissata, string tipoutilizzo, decimal? importoutilizzo) 
        {
            AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa, numerorata, numerorate, importo, delegaprefissata, tipoutilizzo, importoutilizzo, null);
        }
    }
}

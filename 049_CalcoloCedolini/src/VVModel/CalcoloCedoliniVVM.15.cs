using CalcoloCedolini.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Linq;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        public Dipendenti DipendenteCorrente { get; set; }
        public Cedolinicorpo VocecorpoCorrente { get; set; }
        public Boolean NuovaVocecorpo { get; set; }
        public UCCalcoloCedoliniVociAggiuntive UCccva { get; set; }
        public Boolean CodiceVocecorpoModificabile { get; set; }
        public Boolean DescrizioneVocecorpoModificabile { get; set; }
        public Boolean DatoBaseVocecorpoModificabile { get; set; }
        public Boolean MoltiplicatoreVocecorpoModificabile { get; set; }

        internal void AggiungiVocecorpo()
        {
            // Closes any fields left open from the previous entry before the new one starts.
            if (DescrizioneVocecorpoModificabile)
            {
                DisabilitaCampiVocecorpo();
            }
            NuovaVocecorpo = true;
            VocecorpoCorrente = new()
            {
                Voce = null,
                Tipo = "M",
            };
            CodiceVocecorpoModificabile = true;
            UCccva.cmbVoce.Focus();
            UCccva.txtFocus.IsEnabled = true;
        }

        internal void MettiFocusVocecorpo()
        {
            if (VocecorpoCorrente.Voce == null)
            {
                DisabilitaCampiVocecorpo();
                return;
            }

            if (DatoBaseVocecorpoModificabile)
            {
                UCccva.txtDatoBase.Focus();
                return;
            }

            if (MoltiplicatoreVocecorpoModificabile)
            {
                UCccva.txtMoltiplicatore.Focus();
                return;
            }

            AggiornaVocicorpo();
        }

        internal void DopoCodiceVocecorpo(Vocipaga voce)
        {
            VocecorpoCorrente.IdVoce = voce.Id;
            AbilitaCampiVocecorpo(voce);
        }

        internal void ModificaVocecorpo(Cedolinicorpo cedolinicorpo)
        {
            if (cedolinicorpo == null)
                return;

            NuovaVocecorpo = false;
            // Editing works on a clone, so the entry in the list stays unchanged until the edit is
            // saved.
            VocecorpoCorrente = cedolinicorpo.Clone() as Cedolinicorpo;

            if (VocecorpoCorrente.IdVoce == null)
            {
                AbilitaCampiVocecorpo(null);
            }
            else
            {
                // If the item is no longer in the contract's list, FirstOrDefault returns null and
                // the multiplier check below throws.
                var vocecontratto = DipendenteCorrente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == VocecorpoCorrente.IdVoce);
                AbilitaCampiVocecorpo(vocecontratto);

                // Only contract items with a nonzero multiplier type touch the leave and permit
                // counters; for the others, opening the entry for edit only sets the editable
                // fields.
                if (!vocecontratto.TipoMoltiplicatore.IsNullOrZero())
                {
                    // Hours per day defaults to 1, so a day and an hour count the same when weekly
                    // hours are zero or the schedule type matches none of the cases below.
                    Decimal dOreGiorno = 1, dDatoCalcolo;
                    if (DipendenteCorrente.OreSettimanaliEffettive != 0)
                    {
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5")
                            dOreGiorno = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 5, 2);
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "6")
                            dOreGiorno = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 6, 2);
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A")
                        {
                            // For a custom schedule, the days worked are the weekdays with nonzero
                            // hours; if there are none, hours per day stays at 1.
                            int iGiorni = 0;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreDomenica.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreLunedi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreMartedi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreMercoledi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreGiovedi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreVenerdi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreSabato.IsNullOrZero())
                                iGiorni++;
                            if (iGiorni != 0)
                                dOreGiorno = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / iGiorni, 2);
                        }
                    }
                    switch (vocecontratto.TipoMoltiplicatore)
                    {
                        case 1:
                        case 4: // I ratei e gli arretrati non influiscono sulle ore/fest/perm
                            break;
                        case 2:
                        case 5:
                            {
                                // The multiplier comes from the entry passed in, not from the
                                // clone, so it holds the value before editing. This throws if the
                                // multiplier is null.
                                dDatoCalcolo = cedolinicorpo.Moltiplicatore.Value;
                                // The counter is kept in the unit set by the leave accrual type.
                                // When leave accrues in days, an hourly item is converted by
                                // multiplying by the hours per day; otherwise a daily item is
                                // divided by them. For example, with 8 hours per day, 2 days
                                // become 16 hours and 16 hours become 2 days.
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G"
                                    && vocecontratto.Tipo == "H")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo * dOreGiorno, 2);
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie != "G"
                                    && vocecontratto.Tipo == "G")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo / dOreGiorno, 2);

                                // Buffer[87] is the remaining-leave counter. This step applies the
                                // reverse of the item's effect: it subtracts for type "T" and adds
                                // otherwise. Each time an entry is opened, the counter moves
                                // again.
                                if (vocecontratto.TipoCompetenza == "T")
                                    DipendenteCorrente.Buffer[87] -= dDatoCalcolo;
                                else
                                    DipendenteCorrente.Buffer[87] += dDatoCalcolo;
                            }
                            break;
                        case 3:
                        case 6:
                            {
                                // This mirrors the leave case, but uses the permit accrual type
                                // and Buffer[88], the remaining-permit counter.
                                dDatoCalcolo = cedolinicorpo.Moltiplicatore.Value;
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G"
                                    && vocecontratto.Tipo == "H")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo * dOreGiorno, 2);
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi != "G"
                                    && vocecontratto.Tipo == "G")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo / dOreGiorno, 2);

                                if (vocecontratto.TipoCompetenza == "T")
                                    DipendenteCorrente.Buffer[88] -= dDatoCalcolo;
                                else
                                    DipendenteCorrente.Buffer[88] += dDatoCalcolo;
                            }
                            break;
                    }
                }
            }
        }

    }
}

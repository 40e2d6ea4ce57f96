/*
 * Holds one site row of a payslip: hours, several integer amounts and flags. When swRiproporziona
 * is true, changing OreOrdinarie or OreFestivita rescales the positive ImponibileGNF,
 * ImponibileContributivo and ImponibilprineVane by the ratio of the new hour total to the stored
 * one, before the new hours are written. It also implements IDataErrorInfo, reporting IdCedolini
 * as required when it is 0 and updating the inherited IsValid on each lookup.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinicommesse : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        private int idcedolini;
        private int idcommessa;
        private string commessa;
        private bool? swcantiereprevalente;
        private decimal? oreordinarie;
        private int? orefestivita;
        private int? imponibilegnf;
        private int? imponibilecontributivo;
        private int? accantonamentognf;
        private int? accantonamentoferie;
        private int? imponibilprinevane;
        private decimal? orestraordinario;
        private bool swriproporziona;

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdCedolini
        {
            get { return idcedolini; }

            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini"); }
            }

        public int IdCommessa
        {
            get { return idcommessa; }

            set
            {
                idcommessa = value;
                OnPropertyChanged("IdCommessa");
            }
        }

        public string Commessa
        {
            get { return commessa; }

            set
            {
                commessa = value;
                OnPropertyChanged("Commessa");
            }
        }

        public bool? swCantierePrevalente
        {
            get { return swcantiereprevalente; }

            set
            {
                swcantiereprevalente = value;
                OnPropertyChanged("swCantierePrevalente");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(1)]
        public decimal? OreOrdinarie
        {
            get { return oreordinarie; }

            set
            {
                // Rescaling runs before the field is written, so RiproporzionaImponibili still
                // reads the old hours as its divisor; writing first would give a ratio of 1 and
                // leave the amounts unchanged.
                RiproporzionaImponibili(value, OreFestivita);
                oreordinarie = value;
                OnPropertyChanged("OreOrdinarie");
            }
        }

        public int? OreFestivita
        {
            get { return orefestivita; }

            set
            {
                // Same order as OreOrdinarie: the current OreOrdinarie is passed together with the
                // new value, and the stored pair forms the divisor.
                RiproporzionaImponibili(OreOrdinarie, value);
                orefestivita = value;
                OnPropertyChanged("OreFestivita");
            }
        }

        public int? ImponibileGNF
        {
            get { return imponibilegnf; }

            set
            {
                imponibilegnf = value;
                OnPropertyChanged("ImponibileGNF");
            }
        }

        public int? ImponibileContributivo
        {
            get { return imponibilecontributivo; }

            set
            {
                imponibilecontributivo = value;
                OnPropertyChanged("ImponibileContributivo");
            }
        }

        public int? AccantonamentoGNF
        {
            get { return accantonamentognf; }

            set
            {
                accantonamentognf = value;
                OnPropertyChanged("AccantonamentoGNF");
            }
        }

        public int? AccantonamentoFerie
        {
            get { return accantonamentoferie; }

            set
            {
                accantonamentoferie = value;
                OnPropertyChanged("AccantonamentoFerie");
            }
        }

        public int? ImponibilprineVane
        {
            get { return imponibilprinevane; }

            set
            {
                imponibilprinevane = value;
                OnPropertyChanged("ImponibilprineVane");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(1)]
        public decimal? OreStraordinario
        {
            get { return orestraordinario; }
            set
            {
                orestraordinario = value;
                OnPropertyChanged("OreStraordinario");
            }
        }

        // implementazione interfaccia validation

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Every lookup resets IsValid to true and then sets it to false whenever IdCedolini is 0,
        /// whatever column is asked for, yet the message is returned only for "IdCedolini". For
        /// example, with IdCedolini 0, asking for "Commessa" returns null but leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                string result = null;
                IsValid = true;

                var msg = "Campo obbligatorio";

                if (IdCedolini == 0)
                {
                    IsValid = false;

                    if (columnName == "IdCedolini")
                        result = msg;
                }

                return result;
            }
        }

        /// <summary>
        /// Compares the stored hour total (oreTOT) with the proposed one (oreOFOF) and multiplies
        /// each positive amount by their ratio, rounded to whole units. Example: stored 100
        /// ordinary and 20 holiday hours give 120; setting OreOrdinarie to 60 gives 80, so rap is
        /// 80/120 and an ImponibileGNF of 1200 becomes 800.
        /// </summary>
        private void RiproporzionaImponibili(decimal? ordinarie, int? festivita)
        {
            if (!swRiproporziona)
                return;

            var oreTOT = oreordinarie.ToDecimal() + ((decimal?)orefestivita).ToDecimal();
            var oreOFOF = ordinarie.ToDecimal() + ((decimal?)festivita).ToDecimal();

            // A stored total of zero would divide by zero, so then nothing is rescaled.
            if (oreTOT != 0)
            {
                var rap = oreOFOF / oreTOT;

                // Null or non-positive amounts fail the lifted comparison and stay as they are;
                // AccantonamentoGNF and AccantonamentoFerie are not rescaled. Math.Round without a
                // mode rounds midpoints to even, so 2.5 becomes 2.
                if (ImponibileGNF > 0)
                    ImponibileGNF = Convert.ToInt32(Math.Round(ImponibileGNF.Value * rap, 0));

                if (ImponibileContributivo > 0)
                    ImponibileContributivo = Convert.ToInt32(Math.Round(ImponibileContributivo.Value * rap, 0));

                if (ImponibilprineVane > 0)
                    ImponibilprineVane = Convert.ToInt32(Math.Round(ImponibilprineVane.Value * rap, 0));
            }
        }

        /// <summary>
        /// While true, every assignment to OreOrdinarie or OreFestivita rescales the amounts, so
        /// whether the flag is set before or after those fields are filled changes the result.
        /// </summary>
        public bool swRiproporziona
        {
            get { return swriproporziona; }

            set
            {
                swriproporziona = value;
                OnPropertyChanged("swRiproporziona");
            }
        }
    }
}

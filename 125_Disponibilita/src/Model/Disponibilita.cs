/*
 * Holds one date's room availability: stored counts of total, closed, confirmed, option, allotment
 * and series rooms, plus three balances computed on every read. SaldoConfermate takes the
 * confirmations off the total, SaldoAllotmentGarantito then takes the guaranteed allotment off
 * that, and Saldo builds on it with a branch that reads a global setting.
 */
using System;

namespace Disponibilita.Model
{
    public class Disponibilita
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private int totalecamere;
        public int TotaleCamere
        {
            get { return totalecamere; }
            set { totalecamere = value; }
        }
        private int camerechiuse;
        public int CamereChiuse
        {
            get { return camerechiuse; }
            set { camerechiuse = value; }
        }
        private int camereconfermate;
        public int CamereConfermate
        {
            get { return camereconfermate; }
            set { camereconfermate = value; }
        }
        private int confermategruppi;
        public int ConfermateGruppi
        {
            get { return confermategruppi; }
            set { confermategruppi = value; }
        }
        private int confermateallotment;
        public int ConfermateAllotment
        {
            get { return confermateallotment; }
            set { confermateallotment = value; }
        }
        private int confermatetopflight;
        public int ConfermateTopFlight
        {
            get { return confermatetopflight; }
            set { confermatetopflight = value; }
        }
        /// <summary>
        /// Never read; SaldoConfermate computes bridator value from the other counts.
        /// </summary>
        private int saldoconfermate = 0;
        public int SaldoConfermate
        {
            // Nothing clamps this value. With 100 total, 5 closed, 20 confirmed, 10 groups, 8
            // allotment and 2 top flight it gives 55, and it goes negative when confirmations
            // exceed capacity.
            get { return TotaleCamere - CamereChiuse - CamereConfermate - ConfermateGruppi - ConfermateAllotment - ConfermateTopFlight; }
        }
        private int allotmentgarantite;
        public int AllotmentGarantite
        {
            get { return allotmentgarantite; }
            set { allotmentgarantite = value; }
        }
        /// <summary>
        /// Never read; the property below derives bridator value.
        /// </summary>
        private int saldoallotmentgarantito = 0;

        public int SaldoAllotmentGarantito
        {
            // With SaldoConfermate at 55 and AllotmentGarantite at 6, this gives 49.
            get { return SaldoConfermate - AllotmentGarantite; }

        }
        private int camereopzioni;
        public int CamereOpzioni
        {
            get { return camereopzioni; }
            set { camereopzioni = value; }
        }
        private int camereallotment;
        public int CamereAllotment
        {
            get
            {
                // A negative stored value reads as 0, so setting -3 can never raise Saldo.
                if (camereallotment < 0) return 0; else return camereallotment;
            }
            set { camereallotment = value; }
        }

        private int camereserie;

        public int CamereSerie
        {
            get { return camereserie; }
            set { camereserie = value; }
        }

        private int saldo;

        public int Saldo
        {
            get
            {
                // AllotmentGarantite is subtracted in SaldoAllotmentGarantito and added back here,
                // so it cancels out. Continuing from 49 with 3 options, 12 allotment and 4 series,
                // the default branch gives 49-3-12+6-4=36. When LicenzaUso equals "84", options
                // and series are left out, giving 43. A null LicenzaUso takes the default branch.
                if (Libreria.InfoGlobali.LicenzaUso == "84") return SaldoAllotmentGarantito - CamereAllotment + AllotmentGarantite;
                else return SaldoAllotmentGarantito - CamereOpzioni - CamereAllotment + AllotmentGarantite - CamereSerie;
            }
        }

        private int listaattesa;
        public int ListaAttesa
        {
            get { return listaattesa; }
            set { listaattesa = value; }
        }

        private int cameregarantite;
        public int CamereGarantite
        {
            get { return cameregarantite; }
            set { cameregarantite = value; }
        }

    }
}

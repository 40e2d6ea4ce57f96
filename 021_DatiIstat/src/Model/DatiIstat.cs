/*
 * One summary row for a job title: head counts by sex and by full or part time, plus worked, CIG
 * and paid hours, each split into full-time and part-time totals. Most setters raise a change
 * notification through the base class, so bound views refresh when Riepiloga fills in the values.
 */
using Libreria;

namespace DatiIstat.Model
{
    using Libreria;

    public class DatiIstat: ZENRELORModel
    {
        /// <summary>
        /// Each hour figure is held as a full-time and part-time pair.
        /// </summary>
        string qualifica;
        int maschi, femmine;
        int fulltime, parttime;
        decimal orelavorateft, orelavoratept;
        decimal orecigft, orecigpt;
        decimal oreretribuitept, oreretribuiteft;
    


        public string Qualifica
        {
            get { return qualifica; }
            set { qualifica = value; OnPropertyChanged("Qualifica"); }
        }
        /// <summary>
        /// Maschi and Femmine count employees, one per work relationship in the period.
        /// </summary>
        public int Maschi
        {
            get { return maschi; }
            set { maschi = value; OnPropertyChanged("Maschi"); }
        }
        public int Femmine
        {
            get { return femmine; }
            set { femmine = value; OnPropertyChanged("Femmine"); }
        }
        /// <summary>
        /// FullTime and PartTime are employee counts, not hours.
        /// </summary>
        public int FullTime
        {
            get { return fulltime; }
            set { fulltime = value; OnPropertyChanged("FullTime"); }
        }
        public int PartTime
        {
            get { return parttime; }
            set { parttime = value; OnPropertyChanged("PartTime"); }
        }
        /// <summary>
        /// Sum of the hours on every slip of the full-time employees under this title.
        /// </summary>
        public decimal OreLavorateFt
        {
            get { return orelavorateft; }
            set { orelavorateft = value; OnPropertyChanged("OreLavorateFt"); }
        }
        public decimal OreLavoratePt
        {
            get { return orelavoratept; }
            set { orelavoratept = value; OnPropertyChanged("OreLavoratePt"); }
        }
        public decimal OreCigFt
        {
            get { return orecigft; }
            set { orecigft = value; OnPropertyChanged("OreCigFt"); }
        }
        public decimal OreCigPt
        {
            get { return orecigpt; }
            set { orecigpt = value; OnPropertyChanged("OreCigPt"); }
        }
        public decimal OreRetribuitePt
        {
            get { return oreretribuitept; }
            set { oreretribuitept = value; }
        }
        public decimal OreRetribuiteFt
        {
            get { return oreretribuiteft; }
            set { oreretribuiteft = value; }
        }


    }
}

/*
 * Holds ImportoScatto, MaxScatti and IntervalloScatti, all nullable, under a non-nullable
 * IdElementoScatti that reads 0 until set; each setter calls OnPropertyChanged with its own name.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Scatti : ZENRELORModel
    {
        private decimal? importoscatto;
        /// <summary>
        /// MaxScatti is a byte?, so it holds only null or 0 to 255; no link to ImportoScatto is
        /// enforced here.
        /// </summary>
        private byte? maxscatti;
        private byte? intervalloscatti;
        private int idelementoscatti;

        public decimal? ImportoScatto
        {
            get { return importoscatto; }

            set
            {
                importoscatto = value;
                OnPropertyChanged("ImportoScatto");
            }
        }

        public byte? MaxScatti
        {
            get { return maxscatti; }

            set
            {
                maxscatti = value;
                OnPropertyChanged("MaxScatti");
            }
        }

        /// <summary>
        /// Stored as a byte and nullable. Bridator unit is not set here.
        /// </summary>
        public byte? IntervalloScatti
        {
            get { return intervalloscatti; }

            set
            {
                intervalloscatti = value;
                OnPropertyChanged("IntervalloScatti");
            }
        }

        public int IdElementoScatti
        {
            get { return idelementoscatti; }

            set
            {
                idelementoscatti = value;
                OnPropertyChanged("IdElementoScatti");
            }
        }
    }
}

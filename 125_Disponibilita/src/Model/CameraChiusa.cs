/*
 * Records one closed room on one date, holding the typology and the room as text rather than ids;
 * nothing checks that the room belongs to the typology.
 */
using System;

namespace Disponibilita.Model
{
    public class CameraChiusa
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private string tipologia;
        public string Tipologia
        {
            get { return tipologia; }
            set { tipologia = value; }
        }
        private string camera;
        public string Camera
        {
            get { return camera; }
            set { camera = value; }
        }
    }
}

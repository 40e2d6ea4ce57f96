/*
 * Holds a transport reason. Its nullable Id and swDefault fit the all-null blank entry.
 */
namespace DocumentiMagazzino.Model
    {
    public class Causalitrasporto
        {
        public int? Id { get; set; }
        public string Descrizione { get; set; }
        public bool? swDefault { get; set; }

        }
    }

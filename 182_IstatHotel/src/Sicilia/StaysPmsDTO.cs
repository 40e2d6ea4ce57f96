namespace IstatHotel.Sicilia
{
    using System.Xml.Serialization;
    using System.Collections.Generic;

    public class StaysPmsDTO
    {

        private List<StayPmsDTO> stayField;

        /// <summary>
        /// Each item is written as bridator own repeated Stay element directly under the root, with no
        /// wrapping container element, unlike Guests and Rooms.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Stay", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public List<StayPmsDTO> Stay
        {
            get
            {
                return this.stayField;
            }
            set
            {
                this.stayField = value;
            }
        }
    }
}

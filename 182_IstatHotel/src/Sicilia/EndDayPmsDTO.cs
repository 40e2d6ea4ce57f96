namespace IstatHotel.Sicilia
{
    using System.Xml.Serialization;

    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]

    public class EndDayPmsDTO
    {

        private string hotelcode;

        private string currentdate;

        public string HotelCode
        {
            get
            {
                return this.hotelcode;
            }
            set
            {
                this.hotelcode = value;
            }
        }

        public string CurrentDate
        {
            get
            {
                return this.currentdate;
            }
            set
            {
                this.currentdate = value;
            }
        }
    }
}

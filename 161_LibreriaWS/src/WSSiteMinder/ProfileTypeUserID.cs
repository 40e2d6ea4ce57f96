using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Xml.Serialization;

namespace LibreriaWS.WSSiteMinder
{
    [Serializable]
    [GeneratedCode("System.Xml", "4.8.9032.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ProfileTypeUserID : UniqueID_Type
    {
        private string pinNumberField;

        [XmlAttribute]
        public string PinNumber
        {
            get
            {
                return pinNumberField;
            }
            set
            {
                pinNumberField = value;
                RaisePropertyChanged("PinNumber");
            }
        }
    }
}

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
    [XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class PreferencesType : INotifyPropertyChanged
    {
        private PreferencesTypePrefCollection[] prefCollectionField;

        private TravelArrangerTypeShareSynchInd shareSynchIndField;

        private bool shareSynchIndFieldSpecified;

        private TravelArrangerTypeShareMarketInd shareMarketIndField;

        private bool shareMarketIndFieldSpecified;

        [XmlElement("PrefCollection", Order = 0)]
        public PreferencesTypePrefCollection[] PrefCollection
        {
            get
            {
                return prefCollectionField;
            }
            set
            {
                prefCollectionField = value;
                RaisePropertyChanged("PrefCollection");
            }
        }

        [XmlAttribute]
        public TravelArrangerTypeShareSynchInd ShareSynchInd
        {
            get
            {
                return shareSynchIndField;
            }
            set
            {
                shareSynchIndField = value;
                RaisePropertyChanged("ShareSynchInd");
            }
        }

        [XmlIgnore]
        public bool ShareSynchIndSpecified
        {
            get
            {
                return shareSynchIndFieldSpecified;
            }
            set
            {
                shareSynchIndFieldSpecified = value;
                RaisePropertyChanged("ShareSynchIndSpecified");
            }
        }

        [XmlAttribute]
        public TravelArrangerTypeShareMarketInd ShareMarketInd
        {
            get
            {
                return shareMarketIndField;
            }
            set
            {
                shareMarketIndField = value;
                RaisePropertyChanged("ShareMarketInd");
            }
        }

        [XmlIgnore]
        public bool ShareMarketIndSpecified
        {
            get
            {
                return shareMarketIndFieldSpecified;
            }
            set
            {
                shareMarketIndFieldSpecified = value;
                RaisePropertyChanged("ShareMarketIndSpecified");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        protected void RaisePropertyChanged(string propertyName)
        {
            PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if (propertyChanged != null)
            {
                propertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

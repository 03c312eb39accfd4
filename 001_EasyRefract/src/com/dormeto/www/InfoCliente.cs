namespace EasyRefract.com.dormeto.www {
    using System.Diagnostics;
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dormeto.biz/")]
    public class InfoCliente {
        
        private ErroriRegistrazione erroreField;
        
        private string codiceField;
        
        private string intestazioneField;
        
        private string indirizzoField;
        
        private string localitaField;
        
        private string nazioneField;
        
        private string pIVField;
        
        private string codiceFiscaleField;
        
        private string emailField;
        
        public ErroriRegistrazione Errore {
            get {
                return this.erroreField;
            }
            set {
                this.erroreField = value;
            }
        }
        
        public string Codice {
            get {
                return this.codiceField;
            }
            set {
                this.codiceField = value;
            }
        }
        
        public string Intestazione {
            get {
                return this.intestazioneField;
            }
            set {
                this.intestazioneField = value;
            }
        }
        
        public string Indirizzo {
            get {
                return this.indirizzoField;
            }
            set {
                this.indirizzoField = value;
            }
        }
        
        public string Localita {
            get {
                return this.localitaField;
            }
            set {
                this.localitaField = value;
            }
        }
        
        public string Nazione {
            get {
                return this.nazioneField;
            }
            set {
                this.nazioneField = value;
            }
        }
        
        public string PIV {
            get {
                return this.pIVField;
            }
            set {
                this.pIVField = value;
            }
        }
        
        public string CodiceFiscale {
            get {
                return this.codiceFiscaleField;
            }
            set {
                this.codiceFiscaleField = value;
            }
        }
        
        public string email {
            get {
                return this.emailField;
            }
            set {
                this.emailField = value;
            }
        }
    }
}

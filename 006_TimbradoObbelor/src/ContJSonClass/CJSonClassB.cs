/*
 * Defines plain data classes that Newtonsoft.Json maps to and from JSON, each property backed by a
 * private field and given its JSON key by a JsonProperty attribute. ContJSon is the root of one
 * object tree: it holds a Credentials, an Issuer, a Receiver with an array of Email entries, and a
 * Document. Serializing it therefore yields nested objects under the keys credentials, issuer,
 * receiver and document. Contents stands apart from that tree and carries only uuid, ref_id and
 * content strings. No property validates or defaults its value, so every member starts as null
 * until set.
 */
namespace TimbradoObbelor.ContJSonClass {
    using Newtonsoft.Json;

    /// <summary>
    /// Serialized under the credentials key of ContJSon; id and token are plain strings that pass
    /// through unchanged.
    /// </summary>
    public class Credentials {
        private System.String idC;
        [JsonProperty("id")]
        public System.String Id {
            get {
                return this.idC;
            }
            set {
                this.idC = value;
            }
        }

        private System.String tokenC;
        [JsonProperty("token")]
        public System.String Token {
            get {
                return this.tokenC;
            }
            set {
                this.tokenC = value;
            }
        }
    }

    public class Issuer {
        private System.String RfcC;
        [JsonProperty("rfc")]
        public System.String Rfc {
            get {
                return this.RfcC;
            }
            set {
                this.RfcC = value;
            }
        }
    }

    public class Email {
        private System.String EmailC;
        /// <summary>
        /// The C# property is lower-case email while the class is Email. The attribute fixes the
        /// JSON key as email either way, and the getter and setter share the backing field EmailC.
        /// </summary>
        [JsonProperty("email")]
        public System.String email {
            get {
                return this.EmailC;
            }
            set {
                this.EmailC = value;
            }
        }

        private System.String FormatC;
        [JsonProperty("format")]
        public System.String Format {
            get {
                return this.FormatC;
            }
            set {
                this.FormatC = value;
            }
        }

        private System.String TemplateC;
        [JsonProperty("template")]
        public System.String Template {
            get {
                return this.TemplateC;
            }
            set {
                this.TemplateC = value;
            }
        }
    }

    public class Receiver {
        /// <summary>
        /// With default serializer settings a null array is written as "emails": null rather than
        /// an empty list, so a caller wanting [] must assign an empty array.
        /// </summary>
        private Email[] EmailsX;
        [JsonProperty("emails")]
        public Email[] Emails {
            get {
                return this.EmailsX;
            }
            set {
                this.EmailsX = value;
            }
        }
    }

    public class Document {
        private System.String RefIdC;
        /// <summary>
        /// The key here is hyphenated, ref-id, whereas Contents uses ref_id with an underscore.
        /// These are distinct JSON names, so a ref-id value never binds to Contents.ref_id, nor the
        /// reverse.
        /// </summary>
        [JsonProperty("ref-id")]
        public System.String RefId {
            get {
                return this.RefIdC;
            }
            set {
                this.RefIdC = value;
            }
        }

        private System.String CertificateNumberC;
        [JsonProperty("certificate-number")]
        public System.String CertificateNumber {
            get {
                return this.CertificateNumberC;
            }
            set {
                this.CertificateNumberC = value;
            }
        }

        private System.String SectionC;
        [JsonProperty("section")]
        public System.String Section {
            get {
                return this.SectionC;
            }
            set {
                this.SectionC = value;
            }
        }

        /// <summary>
        /// Document and Email each have their own format and template keys; setting one object's
        /// values leaves the other's untouched.
        /// </summary>
        private System.String FormatC;
        [JsonProperty("format")]
        public System.String Format {
            get {
                return this.FormatC;
            }
            set {
                this.FormatC = value;
            }
        }

        private System.String TemplateC;
        [JsonProperty("template")]
        public System.String Template {
            get {
                return this.TemplateC;
            }
            set {
                this.TemplateC = value;
            }
        }

        private System.String TypeC;
        [JsonProperty("type")]
        public System.String Type {
            get {
                return this.TypeC;
            }
            set {
                this.TypeC = value;
            }
        }

        /// <summary>
        /// Content is a single string, so any non-text data must be text-encoded before it is
        /// assigned; this class does no encoding itself.
        /// </summary>
        private System.String ContentC;
        [JsonProperty("content")]
        public System.String Content {
            get {
                return this.ContentC;
            }
            set {
                this.ContentC = value;
            }
        }
    }

    /// <summary>
    /// Each property shares its name with its type, which C# allows. The four private fields hold
    /// the objects that are serialized as nested JSON objects under their keys.
    /// </summary>
    public class ContJSon {
        private Credentials CredentialsC;
        [JsonProperty("credentials")]
        public Credentials Credentials {
            get {
                return this.CredentialsC;
            }
            set {
                this.CredentialsC = value;
            }
        }

        private Issuer issuerC;
        [JsonProperty("issuer")]
        public Issuer Issuer {
            get {
                return this.issuerC;
            }
            set {
                this.issuerC = value;
            }
        }

        private Receiver receiverC;
        [JsonProperty("receiver")]
        public Receiver Receiver {
            get {
                return this.receiverC;
            }
            set {
                this.receiverC = value;
            }
        }

        private Document documentC;
        [JsonProperty("document")]
        public Document Document {
            get {
                return this.documentC;
            }
            set {
                this.documentC = value;
            }
        }
    }

    /// <summary>
    /// Deserializing into Contents binds only uuid, ref_id and content. With default settings
    /// Newtonsoft skips any other keys and leaves absent ones null.
    /// </summary>
    public class Contents {
        private System.String uuidC;
        [JsonProperty("uuid")]
        public System.String uuid {
            get {
                return this.uuidC;
            }
            set {
                this.uuidC = value;
            }
        }
        
        private System.String ref_idC;
        [JsonProperty("ref_id")]
        public System.String ref_id {
            get {
                return this.ref_idC;
            }
            set {
                this.ref_idC = value;
            }
        }

        private System.String contentC;
        [JsonProperty("content")]
        public System.String content {
            get {
                return this.contentC;
            }
            set {
                this.contentC = value;
            }
        }
    }
}

namespace Bradero.InstallKey.My {
    
    
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "10.0.0.0")]
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    internal class MyComputer : global::Microsoft.VisualBasic.Devices.Computer {
        
        [global::System.Diagnostics.DebuggerHiddenAttribute()]
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        public MyComputer() {
        }
    }
}
namespace Bradero.InstallKey.My {
    
    
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    internal sealed partial class InternalXmlHelper {
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        private InternalXmlHelper() {
        }
        
        public static string get_Value(global::System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source) {
            foreach (global::System.Xml.Linq.XElement x in source) {
                return x.Value;
            }
            return null;
        }
        
        public static void set_Value(global::System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source, string value) {
            foreach (global::System.Xml.Linq.XElement x in source) {
                x.Value = value;
                break;
            }
        }
        
        public static string get_AttributeValue(global::System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source, global::System.Xml.Linq.XName name) {
            foreach (global::System.Xml.Linq.XElement x in source) {
                return ((string)x.Attribute(name));
            }
            return null;
        }
        
        public static void set_AttributeValue(global::System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source, global::System.Xml.Linq.XName name, string value) {
            foreach (global::System.Xml.Linq.XElement x in source) {
                x.SetAttributeValue(name, value);
                break;
            }
        }
        
        public static string get_AttributeValue(global::System.Xml.Linq.XElement source, global::System.Xml.Linq.XName name) {
            return ((string)source.Attribute(name));
        }
        
        public static void set_AttributeValue(global::System.Xml.Linq.XElement source, global::System.Xml.Linq.XName name, string value) {
            source.SetAttributeValue(name, value);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        public static global::System.Xml.Linq.XAttribute CreateAttribute(global::System.Xml.Linq.XName name, object value) {
            if ((value == null)) {
                return null;
            }
            else {
                return new global::System.Xml.Linq.XAttribute(name, value);
            }
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        public static global::System.Xml.Linq.XAttribute CreateNamespaceAttribute(global::System.Xml.Linq.XName name, global::System.Xml.Linq.XNamespace ns) {
            global::System.Xml.Linq.XAttribute xAttribute = new global::System.Xml.Linq.XAttribute(name, ns.NamespaceName);
            xAttribute.AddAnnotation(ns);
            return xAttribute;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        public static object RemoveNamespaceAttributes(string[] inScopePrefixes, global::System.Xml.Linq.XNamespace[] inScopeNs, global::System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> attributes, object obj) {
            if ((obj != null)) {
                global::System.Xml.Linq.XElement xElement = (obj as global::System.Xml.Linq.XElement);
                if ((xElement != null)) {
                    return InternalXmlHelper.RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, xElement);
                }
                global::System.Collections.IEnumerable enumerable = (obj as global::System.Collections.IEnumerable);
                if ((enumerable != null)) {
                    return InternalXmlHelper.RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, enumerable);
                }
            }
            return obj;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        public static global::System.Xml.Linq.XElement RemoveNamespaceAttributes(string[] inScopePrefixes, global::System.Xml.Linq.XNamespace[] inScopeNs, global::System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> attributes, global::System.Xml.Linq.XElement e) {
            if ((e != null)) {
                global::System.Xml.Linq.XAttribute current = e.FirstAttribute;
                while ((current != null)) {
                    global::System.Xml.Linq.XAttribute nextAttribute = current.NextAttribute;
                    if (current.IsNamespaceDeclaration) {
                        global::System.Xml.Linq.XNamespace xNamespace = current.Annotation<global::System.Xml.Linq.XNamespace>();
                        string localName = current.Name.LocalName;
                        if ((xNamespace != null)) {
                            if (((inScopePrefixes != null) 
                                        && (inScopeNs != null))) {
                                int num = (inScopePrefixes.Length - 1);
                                int i = 0;
                                for (; (i <= num); i = (i + 1)) {
                                    string text = inScopePrefixes[i];
                                    global::System.Xml.Linq.XNamespace namespaceName = inScopeNs[i];
                                    if (localName.Equals(text)) {
                                        if ((xNamespace == namespaceName)) {
                                            current.Remove();
                                        }
                                        current = null;
                                        break;
                                    }
                                }
                            }
                            if ((current != null)) {
                                if ((attributes != null)) {
                                    int count = (attributes.Count - 1);
                                    int j = 0;
                                    for (; (j <= count); j = (j + 1)) {
                                        global::System.Xml.Linq.XAttribute xAttribute = attributes[j];
                                        string localName2 = xAttribute.Name.LocalName;
                                        global::System.Xml.Linq.XNamespace namespaceName2 = xAttribute.Annotation<global::System.Xml.Linq.XNamespace>();
                                        if ((namespaceName2 != null)) {
                                            if (localName.Equals(localName2)) {
                                                if ((xNamespace == namespaceName2)) {
                                                    current.Remove();
                                                }
                                                current = null;
                                                break;
                                            }
                                        }
                                    }
                                }
                                if ((current != null)) {
                                    current.Remove();
                                    attributes.Add(current);
                                }
                            }
                        }
                    }
                    current = nextAttribute;
                }
            }
            return e;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        private sealed class RemoveNamespaceAttributesClosure {
            
            private readonly string[] m_inScopePrefixes;
            
            private readonly global::System.Xml.Linq.XNamespace[] m_inScopeNs;
            
            private readonly global::System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> m_attributes;

            [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
            internal RemoveNamespaceAttributesClosure(string[] inScopePrefixes, global::System.Xml.Linq.XNamespace[] inScopeNs, global::System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> attributes) {
                this.m_inScopePrefixes = inScopePrefixes;
                this.m_inScopeNs = inScopeNs;
                this.m_attributes = attributes;
            }
            
            [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
            internal global::System.Xml.Linq.XElement ProcessXElement(global::System.Xml.Linq.XElement elem) {
                return InternalXmlHelper.RemoveNamespaceAttributes(this.m_inScopePrefixes, this.m_inScopeNs, this.m_attributes, elem);
            }
            
            [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
            internal object ProcessObject(object obj) {
                global::System.Xml.Linq.XElement xElement = (obj as global::System.Xml.Linq.XElement);
                if ((xElement != null)) {
                    return InternalXmlHelper.RemoveNamespaceAttributes(this.m_inScopePrefixes, this.m_inScopeNs, this.m_attributes, xElement);
                }
                return obj;
            }
        }
    }
}

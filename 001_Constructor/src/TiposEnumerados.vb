'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoComisionesTipoMovim
    
    '''<remarks/>
    C
    
    '''<remarks/>
    O
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoDetalleIndExe
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("5")>  _
    Item5
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("6")>  _
    Item6
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoDetalleRetenedorIndAgente
    
    '''<remarks/>
    R
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoDscRcgGlobalIndExeDR
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoDscRcgGlobalTpoMov
    
    '''<remarks/>
    D
    
    '''<remarks/>
    R
End Enum

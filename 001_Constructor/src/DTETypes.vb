' The project's own types for the tax office's electronic document XML (namespace
' http://www.sii.cl/SiiDte), as ClaseFacturador builds and serialises them: only the members it
' uses. Members are written in the order the document's elements take, since XmlSerializer
' writes them in declaration order; a String left Nothing and an XxxSpecified flag left False
' leave their element out.

''' <summary>The DTE element: the document it wraps (Item) and its version attribute.</summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sii.cl/SiiDte"),  _
 System.Xml.Serialization.XmlRootAttribute("DTE", [Namespace]:="http://www.sii.cl/SiiDte", IsNullable:=false)>  _
Public Class DTEDefType
    
    ''' <summary>
    ''' Item holds either a DTEDefTypeDocumento or a DTEDefTypeExportaciones. The serializer picks
    ''' the element name, Documento or Exportaciones, from the runtime type of the object assigned,
    ''' so an object of any other type cannot be written here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Documento", GetType(DTEDefTypeDocumento)),  _
     System.Xml.Serialization.XmlElementAttribute("Exportaciones", GetType(DTEDefTypeExportaciones))>  _
    Public Item As Object
    
    ''' <summary>
    ''' A Decimal is never Nothing, so this attribute is written on every DTE element; left unset it
    ''' comes out as version="0".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public version As Decimal
End Class

''' <summary>An export document (types 110, 111, 112).</summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportaciones
    
    ''' <summary>
    ''' A header left Nothing is dropped from the output rather than written as an empty element,
    ''' because no member here sets IsNullable.
    ''' </summary>
    Public Encabezado As DTEDefTypeExportacionesEncabezado
    
    ''' <summary>
    ''' Each array entry becomes its own Detalle element directly under Exportaciones, with no
    ''' wrapper element: three entries give three consecutive Detalle elements, and a Nothing array
    ''' gives none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Detalle")>  _
    Public Detalle() As DTEDefTypeExportacionesDetalle
    
    ''' <summary>
    ''' Referencia entries use the same flat layout, and all of them come after the last Detalle.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Referencia")>  _
    Public Referencia() As DTEDefTypeExportacionesReferencia
    
    ''' <summary>
    ''' Written as an attribute of the Exportaciones element, not as a child element; a Nothing
    ''' value leaves the attribute out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
    Public ID As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezado
    
    ''' <summary>
    ''' Any of these sub-objects left Nothing is dropped, so a header with Transporte Nothing goes
    ''' straight from Receptor to Totales.
    ''' </summary>
    Public IdDoc As DTEDefTypeExportacionesEncabezadoIdDoc
    
    Public Emisor As DTEDefTypeExportacionesEncabezadoEmisor
    
    Public Receptor As DTEDefTypeExportacionesEncabezadoReceptor
    
    Public Transporte As DTEDefTypeExportacionesEncabezadoTransporte
    
    Public Totales As DTEDefTypeExportacionesEncabezadoTotales
    
    ''' <summary>
    ''' OtraMoneda is the last header member and is written after Totales.
    ''' </summary>
    Public OtraMoneda As DTEDefTypeExportacionesEncabezadoOtraMoneda
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoIdDoc
    
    ''' <summary>
    ''' TipoDTE has no Specified flag, so it is always written. An unset field holds the first
    ''' member, Item110, and comes out as &lt;TipoDTE&gt;110&lt;/TipoDTE&gt;.
    ''' </summary>
    Public TipoDTE As EXPType
    
    ''' <summary>
    ''' Folio and FchEmis have no flag. Any value other than Nothing, even an empty string, writes
    ''' the element.
    ''' </summary>
    Public Folio As String
    
    Public FchEmis As String
    
    ''' <summary>
    ''' TipoDespacho is a String, yet it is still paired with TipoDespachoSpecified. The serializer
    ''' honours that flag for this member too, so a value set while the flag is False is not
    ''' written.
    ''' </summary>
    Public TipoDespacho As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public TipoDespachoSpecified As Boolean
    
    ''' <summary>
    ''' The XML text comes from XmlEnumAttribute, not from the member name. For this member the
    ''' accepted values are 1, 3, 4 and 5, and 2 has no member here.
    ''' </summary>
    Public IndServicio As DTEDefTypeExportacionesEncabezadoIdDocIndServicio
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public IndServicioSpecified As Boolean
    
    ''' <summary>
    ''' An unset FmaPago equals Item1, but it is written only after FmaPagoSpecified is set to True.
    ''' </summary>
    Public FmaPago As DTEDefTypeExportacionesEncabezadoIdDocFmaPago
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public FmaPagoSpecified As Boolean
    
    ''' <summary>
    ''' FmaPagExp has no flag, so leaving it Nothing is the only way to omit it.
    ''' </summary>
    Public FmaPagExp As String
    
    ''' <summary>
    ''' Setting FchVenc without also setting FchVencSpecified to True writes nothing for it.
    ''' </summary>
    Public FchVenc As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public FchVencSpecified As Boolean
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoEmisor
    
    Public RUTEmisor As String
    
    Public RznSoc As String
    
    Public GiroEmis As String
    
    ''' <summary>
    ''' Each phone number becomes its own Telefono element, in array order, between GiroEmis and
    ''' CorreoEmisor.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Telefono")>  _
    Public Telefono() As String
    
    Public CorreoEmisor As String
    
    ''' <summary>
    ''' Each activity code becomes its own Acteco element, written after CorreoEmisor and before
    ''' DirOrigen.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Acteco")>  _
    Public Acteco() As String
    
    Public DirOrigen As String
    
    Public CmnaOrigen As String
    
    Public CiudadOrigen As String
    
    Public CdgVendedor As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoReceptor
    
    ''' <summary>
    ''' The export receiver has no CmnaRecep or CorreoRecep member, so an export document cannot
    ''' carry those elements.
    ''' </summary>
    Public RUTRecep As String
    
    Public CdgIntRecep As String
    
    Public RznSocRecep As String
    
    Public GiroRecep As String
    
    Public Contacto As String
    
    Public DirRecep As String
    
    Public CiudadRecep As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoTransporte
    
    ''' <summary>
    ''' A Transporte whose Aduana is Nothing still serializes, as an empty Transporte element; only
    ''' a Nothing Transporte removes it.
    ''' </summary>
    Public Aduana As DTEDefTypeExportacionesEncabezadoTransporteAduana
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoTransporteAduana
    
    Public CodPtoEmbarque As String
    
    Public CodPtoDesemb As String
    
    ''' <summary>
    ''' PesoBruto is written only when PesoBrutoSpecified is True. TotBultos and the other strings
    ''' depend only on being Nothing.
    ''' </summary>
    Public PesoBruto As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public PesoBrutoSpecified As Boolean
    
    Public TotBultos As String
    
    Public CodPaisDestin As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoTotales
    
    ''' <summary>
    ''' TpoMoneda is always written. An unset value is the first TipMonType member, so it comes out
    ''' as BOLIVAR.
    ''' </summary>
    Public TpoMoneda As TipMonType
    
    ''' <summary>
    ''' Amounts are strings, so the serializer writes them exactly as given: "1,5" stays with its
    ''' comma, and any number formatting must happen before assignment.
    ''' </summary>
    Public MntExe As String
    
    Public MntTotal As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesEncabezadoOtraMoneda
    
    ''' <summary>
    ''' This TpoMoneda has the same always-written rule and the same BOLIVAR default as the one in
    ''' Totales.
    ''' </summary>
    Public TpoMoneda As TipMonType
    
    ''' <summary>
    ''' MntExeOtrMnda needs its flag set; MntTotOtrMnda has no flag and is written whenever it is
    ''' not Nothing.
    ''' </summary>
    Public MntExeOtrMnda As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public MntExeOtrMndaSpecified As Boolean
    
    Public MntTotOtrMnda As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesDetalle
    
    ''' <summary>
    ''' NroLinDet is a string, so line numbering is whatever text the caller assigns; nothing here
    ''' checks that it runs in sequence.
    ''' </summary>
    Public NroLinDet As String
    
    ''' <summary>
    ''' Each item code becomes a separate CdgItem element holding a TpoCodigo and VlrCodigo pair.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CdgItem")>  _
    Public CdgItem() As DTEDefTypeExportacionesDetalleCdgItem
    
    ''' <summary>
    ''' IndExe is written only when IndExeSpecified is True, using the text 1 to 6 from
    ''' DTEDefTypeExportacionesDetalleIndExe.
    ''' </summary>
    Public IndExe As DTEDefTypeExportacionesDetalleIndExe
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public IndExeSpecified As Boolean
    
    Public NmbItem As String
    
    Public DscItem As String
    
    ''' <summary>
    ''' QtyItem, PrcItem and DescuentoPct each have their own flag, and each is omitted while its
    ''' flag is False, even if a value is set.
    ''' </summary>
    Public QtyItem As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public QtyItemSpecified As Boolean
    
    Public UnmdItem As String
    
    Public PrcItem As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public PrcItemSpecified As Boolean
    
    Public DescuentoPct As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public DescuentoPctSpecified As Boolean
    
    ''' <summary>
    ''' DescuentoMonto has no flag, unlike DescuentoPct, so it appears whenever it is not Nothing.
    ''' </summary>
    Public DescuentoMonto As String
    
    Public MontoItem As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesDetalleCdgItem
    
    ''' <summary>
    ''' Both parts are plain strings with no flag; a Nothing part is simply missing from its CdgItem
    ''' element.
    ''' </summary>
    Public TpoCodigo As String
    
    Public VlrCodigo As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeExportacionesReferencia
    
    Public NroLinRef As String
    
    Public TpoDocRef As String
    
    Public FolioRef As String
    
    Public FchRef As String
    
    ''' <summary>
    ''' CodRef is written only when CodRefSpecified is True; the other reference fields depend only
    ''' on being Nothing.
    ''' </summary>
    Public CodRef As DTEDefTypeExportacionesReferenciaCodRef
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public CodRefSpecified As Boolean
    
    Public RazonRef As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum EXPType
    
    ''' <summary>
    ''' Members are named ItemNNN because an identifier cannot start with a digit; only the
    ''' XmlEnumAttribute text reaches the XML. Reading XML whose text is not listed here fails.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("110")>  _
    Item110
    
    <System.Xml.Serialization.XmlEnumAttribute("111")>  _
    Item111
    
    <System.Xml.Serialization.XmlEnumAttribute("112")>  _
    Item112
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeExportacionesEncabezadoIdDocIndServicio
    
    ''' <summary>
    ''' Underlying integers follow declaration order, not the XML text: CInt(Item3) is 1 and
    ''' CInt(Item5) is 3.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
    
    <System.Xml.Serialization.XmlEnumAttribute("5")>  _
    Item5
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeExportacionesEncabezadoIdDocFmaPago
    
    ''' <summary>
    ''' CInt gives one less than the written text here: Item2 is 1 but is written as "2".
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeExportacionesDetalleIndExe
    
    ''' <summary>
    ''' Six exemption indicators; the written text runs from 1 to 6, while the underlying integers
    ''' run from 0 to 5.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
    
    <System.Xml.Serialization.XmlEnumAttribute("5")>  _
    Item5
    
    <System.Xml.Serialization.XmlEnumAttribute("6")>  _
    Item6
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeExportacionesReferenciaCodRef
    
    ''' <summary>
    ''' Only reference codes 1, 2 and 3 can be written or read for export references.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
End Enum

''' <summary>A domestic document (types 33, 34, 43, 46, 52, 56, 61).</summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumento
    
    ''' <summary>
    ''' Same layout as Exportaciones: one header, then every Detalle, then every Referencia, each
    ''' array flat under Documento.
    ''' </summary>
    Public Encabezado As DTEDefTypeDocumentoEncabezado
    
    <System.Xml.Serialization.XmlElementAttribute("Detalle")>  _
    Public Detalle() As DTEDefTypeDocumentoDetalle
    
    <System.Xml.Serialization.XmlElementAttribute("Referencia")>  _
    Public Referencia() As DTEDefTypeDocumentoReferencia
    
    ''' <summary>
    ''' Written as the Documento element's ID attribute; a Nothing value leaves the attribute out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
    Public ID As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezado
    
    ''' <summary>
    ''' Unlike the export header, RUTSolicita sits between Receptor and Transporte, and there is no
    ''' OtraMoneda.
    ''' </summary>
    Public IdDoc As DTEDefTypeDocumentoEncabezadoIdDoc
    
    Public Emisor As DTEDefTypeDocumentoEncabezadoEmisor
    
    Public Receptor As DTEDefTypeDocumentoEncabezadoReceptor
    
    Public RUTSolicita As String
    
    Public Transporte As DTEDefTypeDocumentoEncabezadoTransporte
    
    Public Totales As DTEDefTypeDocumentoEncabezadoTotales
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezadoIdDoc
    
    ''' <summary>
    ''' Always written, because it has no flag. An unset value is Item33 and comes out as
    ''' &lt;TipoDTE&gt;33&lt;/TipoDTE&gt;.
    ''' </summary>
    Public TipoDTE As DTEType
    
    Public Folio As String
    
    Public FchEmis As String
    
    Public TipoDespacho As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public TipoDespachoSpecified As Boolean
    
    ''' <summary>
    ''' IndTraslado is a String gated by its own flag, the same way as TipoDespacho just above.
    ''' </summary>
    Public IndTraslado As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public IndTrasladoSpecified As Boolean
    
    ''' <summary>
    ''' The domestic indicator accepts 1 to 4 with no gaps, unlike the export one, which skips 2.
    ''' </summary>
    Public IndServicio As DTEDefTypeDocumentoEncabezadoIdDocIndServicio
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public IndServicioSpecified As Boolean
    
    Public FmaPago As DTEDefTypeDocumentoEncabezadoIdDocFmaPago
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public FmaPagoSpecified As Boolean
    
    ''' <summary>
    ''' TermPagoGlosa has no flag and is written between FmaPago and FchVenc whenever it is not
    ''' Nothing.
    ''' </summary>
    Public TermPagoGlosa As String
    
    Public FchVenc As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public FchVencSpecified As Boolean
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezadoEmisor
    
    Public RUTEmisor As String
    
    Public RznSoc As String
    
    Public GiroEmis As String
    
    <System.Xml.Serialization.XmlElementAttribute("Telefono")>  _
    Public Telefono() As String
    
    Public CorreoEmisor As String
    
    <System.Xml.Serialization.XmlElementAttribute("Acteco")>  _
    Public Acteco() As String
    
    ''' <summary>
    ''' CdgSIISucur exists only on the domestic emitter and is written after the Acteco elements and
    ''' before DirOrigen.
    ''' </summary>
    Public CdgSIISucur As String
    
    Public DirOrigen As String
    
    Public CmnaOrigen As String
    
    Public CiudadOrigen As String
    
    Public CdgVendedor As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezadoReceptor
    
    Public RUTRecep As String
    
    Public CdgIntRecep As String
    
    Public RznSocRecep As String
    
    Public GiroRecep As String
    
    Public Contacto As String
    
    ''' <summary>
    ''' CorreoRecep and CmnaRecep exist only on the domestic receiver; CmnaRecep comes after
    ''' DirRecep and before CiudadRecep.
    ''' </summary>
    Public CorreoRecep As String
    
    Public DirRecep As String
    
    Public CmnaRecep As String
    
    Public CiudadRecep As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezadoTransporte
    
    ''' <summary>
    ''' The domestic transport holds its fields directly, with no Aduana sub-element.
    ''' </summary>
    Public Patente As String
    
    Public RUTTrans As String
    
    Public DirDest As String
    
    Public CmnaDest As String
    
    Public CiudadDest As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezadoTotales
    
    ''' <summary>
    ''' MntNeto is written before MntExe, and every total is a string with no flag, so each appears
    ''' unless it is Nothing.
    ''' </summary>
    Public MntNeto As String
    
    Public MntExe As String
    
    Public TasaIVA As String
    
    Public IVA As String
    
    ''' <summary>
    ''' Each retained tax becomes its own ImptoReten element, placed after IVA and before CredEC.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ImptoReten")>  _
    Public ImptoReten() As DTEDefTypeDocumentoEncabezadoTotalesImptoReten
    
    Public CredEC As String
    
    Public MntTotal As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoEncabezadoTotalesImptoReten
    
    ''' <summary>
    ''' TipoImp has no flag, so it is always written. An unset entry writes code 14, the first
    ''' ImpAdicDTEType member.
    ''' </summary>
    Public TipoImp As DTE.ImpAdicDTEType
    
    Public MontoImp As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoDetalle
    
    Public NroLinDet As String
    
    <System.Xml.Serialization.XmlElementAttribute("CdgItem")>  _
    Public CdgItem() As DTEDefTypeDocumentoDetalleCdgItem
    
    ''' <summary>
    ''' IndExe appears only when IndExeSpecified is True.
    ''' </summary>
    Public IndExe As DTEDefTypeDocumentoDetalleIndExe
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public IndExeSpecified As Boolean
    
    Public NmbItem As String
    
    Public DscItem As String
    
    Public QtyItem As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public QtyItemSpecified As Boolean
    
    Public UnmdItem As String
    
    Public PrcItem As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public PrcItemSpecified As Boolean
    
    Public DescuentoPct As String
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public DescuentoPctSpecified As Boolean
    
    Public DescuentoMonto As String
    
    ''' <summary>
    ''' Each code becomes its own element after DescuentoMonto: {Item18, Item27} writes
    ''' &lt;CodImpAdic&gt;18&lt;/CodImpAdic&gt;&lt;CodImpAdic&gt;27&lt;/CodImpAdic&gt;.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CodImpAdic")>  _
    Public CodImpAdic() As DTE.ImpAdicDTEType
    
    Public MontoItem As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoDetalleCdgItem
    
    Public TpoCodigo As String
    
    Public VlrCodigo As String
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Class DTEDefTypeDocumentoReferencia
    
    Public NroLinRef As String
    
    Public TpoDocRef As String
    
    Public FolioRef As String
    
    Public FchRef As String
    
    ''' <summary>
    ''' CodRef appears only when CodRefSpecified is True, so a reference can be written with no code
    ''' at all.
    ''' </summary>
    Public CodRef As DTEDefTypeDocumentoReferenciaCodRef
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public CodRefSpecified As Boolean
    
    Public RazonRef As String
End Class

''' <summary>Domestic document types.</summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEType
    
    ''' <summary>
    ''' Underlying integers are 0 to 6 in declaration order, so CInt(Item43) is 2, not 43. The
    ''' document number exists only as the XmlEnumAttribute text.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("33")>  _
    Item33
    
    <System.Xml.Serialization.XmlEnumAttribute("34")>  _
    Item34
    
    <System.Xml.Serialization.XmlEnumAttribute("43")>  _
    Item43
    
    <System.Xml.Serialization.XmlEnumAttribute("46")>  _
    Item46
    
    <System.Xml.Serialization.XmlEnumAttribute("52")>  _
    Item52
    
    <System.Xml.Serialization.XmlEnumAttribute("56")>  _
    Item56
    
    <System.Xml.Serialization.XmlEnumAttribute("61")>  _
    Item61
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoEncabezadoIdDocIndServicio
    
    ''' <summary>
    ''' The written text runs from 1 to 4, and each underlying integer is one less.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoEncabezadoIdDocFmaPago
    
    ''' <summary>
    ''' Same payment codes as the export FmaPago, but as a separate type, so the two cannot be
    ''' assigned to each other without a conversion.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum DTEDefTypeDocumentoReferenciaCodRef
    
    ''' <summary>
    ''' The domestic reference codes are also limited to 1, 2 and 3.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
End Enum

''' <summary>Currency names as the document writes them.</summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sii.cl/SiiDte")>  _
Public Enum TipMonType
    
    ''' <summary>
    ''' Member names drop the spaces that the written text keeps; an unset TpoMoneda falls back to
    ''' this first member.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("BOLIVAR")>  _
    BOLIVAR
    
    <System.Xml.Serialization.XmlEnumAttribute("BOLIVIANO")>  _
    BOLIVIANO
    
    <System.Xml.Serialization.XmlEnumAttribute("CHELIN")>  _
    CHELIN
    
    ''' <summary>
    ''' CORONADIN is written as "CORONA DIN", with the space restored by XmlEnumAttribute.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("CORONA DIN")>  _
    CORONADIN
    
    <System.Xml.Serialization.XmlEnumAttribute("CORONA NOR")>  _
    CORONANOR
    
    <System.Xml.Serialization.XmlEnumAttribute("CORONA SC")>  _
    CORONASC
    
    <System.Xml.Serialization.XmlEnumAttribute("CRUZEIRO REAL")>  _
    CRUZEIROREAL
    
    <System.Xml.Serialization.XmlEnumAttribute("DIRHAM")>  _
    DIRHAM
    
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR AUST")>  _
    DOLARAUST
    
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR CAN")>  _
    DOLARCAN
    
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR HK")>  _
    DOLARHK
    
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR NZ")>  _
    DOLARNZ
    
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR SIN")>  _
    DOLARSIN
    
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR TAI")>  _
    DOLARTAI
    
    ''' <summary>
    ''' DOLARUSA is written as "DOLAR USA".
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("DOLAR USA")>  _
    DOLARUSA
    
    <System.Xml.Serialization.XmlEnumAttribute("DRACMA")>  _
    DRACMA
    
    <System.Xml.Serialization.XmlEnumAttribute("ESCUDO")>  _
    ESCUDO
    
    <System.Xml.Serialization.XmlEnumAttribute("EURO")>  _
    EURO
    
    <System.Xml.Serialization.XmlEnumAttribute("FLORIN")>  _
    FLORIN
    
    <System.Xml.Serialization.XmlEnumAttribute("FRANCO BEL")>  _
    FRANCOBEL
    
    <System.Xml.Serialization.XmlEnumAttribute("FRANCO FR")>  _
    FRANCOFR
    
    <System.Xml.Serialization.XmlEnumAttribute("FRANCO SZ")>  _
    FRANCOSZ
    
    <System.Xml.Serialization.XmlEnumAttribute("GUARANI")>  _
    GUARANI
    
    <System.Xml.Serialization.XmlEnumAttribute("LIBRA EST")>  _
    LIBRAEST
    
    <System.Xml.Serialization.XmlEnumAttribute("LIRA")>  _
    LIRA
    
    <System.Xml.Serialization.XmlEnumAttribute("MARCO AL")>  _
    MARCOAL
    
    <System.Xml.Serialization.XmlEnumAttribute("MARCO FIN")>  _
    MARCOFIN
    
    <System.Xml.Serialization.XmlEnumAttribute("NUEVO SOL")>  _
    NUEVOSOL
    
    ''' <summary>
    ''' OTRASMONEDAS is written as "OTRAS MONEDAS".
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("OTRAS MONEDAS")>  _
    OTRASMONEDAS
    
    <System.Xml.Serialization.XmlEnumAttribute("PESETA")>  _
    PESETA
    
    <System.Xml.Serialization.XmlEnumAttribute("PESO")>  _
    PESO
    
    ''' <summary>
    ''' PESOCL and PESO are distinct values and write "PESO CL" and "PESO" respectively.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("PESO CL")>  _
    PESOCL
    
    <System.Xml.Serialization.XmlEnumAttribute("PESO COL")>  _
    PESOCOL
    
    <System.Xml.Serialization.XmlEnumAttribute("PESO MEX")>  _
    PESOMEX
    
    <System.Xml.Serialization.XmlEnumAttribute("PESO URUG")>  _
    PESOURUG
    
    <System.Xml.Serialization.XmlEnumAttribute("RAND")>  _
    RAND
    
    <System.Xml.Serialization.XmlEnumAttribute("RENMINBI")>  _
    RENMINBI
    
    <System.Xml.Serialization.XmlEnumAttribute("RUPIA")>  _
    RUPIA
    
    <System.Xml.Serialization.XmlEnumAttribute("SUCRE")>  _
    SUCRE
    
    <System.Xml.Serialization.XmlEnumAttribute("YEN")>  _
    YEN
End Enum

Namespace DTE
    
    ''' <summary>Additional-tax codes, as enumimpuesto maps them.</summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sii.cl/SiiDte")>  _
    Public Enum ImpAdicDTEType
        
        ''' <summary>
        ''' Item14 is the first member, so it is both underlying value 0 and the value of any unset
        ''' TipoImp or CodImpAdic entry.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("14")>  _
        Item14
        
        <System.Xml.Serialization.XmlEnumAttribute("15")>  _
        Item15
        
        <System.Xml.Serialization.XmlEnumAttribute("16")>  _
        Item16
        
        <System.Xml.Serialization.XmlEnumAttribute("17")>  _
        Item17
        
        <System.Xml.Serialization.XmlEnumAttribute("18")>  _
        Item18
        
        <System.Xml.Serialization.XmlEnumAttribute("19")>  _
        Item19
        
        <System.Xml.Serialization.XmlEnumAttribute("23")>  _
        Item23
        
        <System.Xml.Serialization.XmlEnumAttribute("25")>  _
        Item25
        
        <System.Xml.Serialization.XmlEnumAttribute("26")>  _
        Item26
        
        <System.Xml.Serialization.XmlEnumAttribute("27")>  _
        Item27
        
        <System.Xml.Serialization.XmlEnumAttribute("28")>  _
        Item28
        
        <System.Xml.Serialization.XmlEnumAttribute("30")>  _
        Item30
        
        ''' <summary>
        ''' Codes are declared in string order, so Item301 comes between Item30 and Item31 and has
        ''' underlying value 12. Integer casts never yield the tax code.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("301")>  _
        Item301
        
        <System.Xml.Serialization.XmlEnumAttribute("31")>  _
        Item31
        
        <System.Xml.Serialization.XmlEnumAttribute("32")>  _
        Item32
        
        ''' <summary>
        ''' Item321 follows Item32 in the same string order; its written text is 321.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("321")>  _
        Item321
        
        <System.Xml.Serialization.XmlEnumAttribute("33")>  _
        Item33
        
        <System.Xml.Serialization.XmlEnumAttribute("331")>  _
        Item331
        
        <System.Xml.Serialization.XmlEnumAttribute("34")>  _
        Item34
        
        <System.Xml.Serialization.XmlEnumAttribute("341")>  _
        Item341
        
        <System.Xml.Serialization.XmlEnumAttribute("35")>  _
        Item35
        
        <System.Xml.Serialization.XmlEnumAttribute("36")>  _
        Item36
        
        <System.Xml.Serialization.XmlEnumAttribute("361")>  _
        Item361
        
        <System.Xml.Serialization.XmlEnumAttribute("37")>  _
        Item37
        
        <System.Xml.Serialization.XmlEnumAttribute("371")>  _
        Item371
        
        <System.Xml.Serialization.XmlEnumAttribute("38")>  _
        Item38
        
        <System.Xml.Serialization.XmlEnumAttribute("39")>  _
        Item39
        
        <System.Xml.Serialization.XmlEnumAttribute("41")>  _
        Item41
        
        <System.Xml.Serialization.XmlEnumAttribute("44")>  _
        Item44
        
        <System.Xml.Serialization.XmlEnumAttribute("45")>  _
        Item45
        
        <System.Xml.Serialization.XmlEnumAttribute("46")>  _
        Item46
        
        <System.Xml.Serialization.XmlEnumAttribute("47")>  _
        Item47
        
        <System.Xml.Serialization.XmlEnumAttribute("48")>  _
        Item48
        
        <System.Xml.Serialization.XmlEnumAttribute("481")>  _
        Item481
        
        <System.Xml.Serialization.XmlEnumAttribute("49")>  _
        Item49
        
        <System.Xml.Serialization.XmlEnumAttribute("50")>  _
        Item50
        
        <System.Xml.Serialization.XmlEnumAttribute("51")>  _
        Item51
        
        <System.Xml.Serialization.XmlEnumAttribute("52")>  _
        Item52
        
        ''' <summary>
        ''' Item53 is the last member; any code not listed in this enum cannot be written or read.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("53")>  _
        Item53
    End Enum
    
End Namespace

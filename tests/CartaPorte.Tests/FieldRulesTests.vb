Imports CartaPorte.Classes
Imports CartaPorteCore.BusinessLayer
Imports CartaPorteCore.General.CLS_Enumeradores
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports Xunit

''' <summary>The field rules the capture forms apply through CLS_Funciones, on fields of the registry.</summary>
Public Class FieldRulesTests

    ''' <summary>A layout item with its editor, given the registry's rules for that field as a form does on load.</summary>
    Private Shared Function Item(editor As Control, section As eCartaPorteSeccion, field As String, Optional tipo As eTipoTransporte = eTipoTransporte.Autotransporte) As LayoutControlItem
        Dim layoutItem As New LayoutControlItem With {.Control = editor, .Text = field}
        CLS_Funciones.ShowHideField(tipo, New CLS_OperacionCartaPorte_BAL().GetCamposCartaPorte(), layoutItem, field, section)
        Return layoutItem
    End Function

    Private Shared Function Problem(check As Action) As String
        Return Record.Exception(check)?.Message
    End Function

    <Fact>
    Public Sub MandatoryFieldsAreCheckedByTheirEditorAndPattern()
        Using New FreshDatabase()
            Dim nombre = Item(New TextEdit(), eCartaPorteSeccion.FiguraTransporte_Operador, "NombreOperador")
            Assert.Equal(Color.FromArgb(192, 0, 0), nombre.AppearanceItemCaption.ForeColor)
            Assert.Equal("El campo [Nombre del operador] es obligatorio.", Problem(Sub() CLS_Funciones.FieldIsValid(nombre)))
            nombre.Control.Text = "Juan Pérez"
            Assert.Null(Problem(Sub() CLS_Funciones.FieldIsValid(nombre)))

            Dim cantidad = Item(New SpinEdit(), eCartaPorteSeccion.Detalles, "Cantidad")
            Assert.Equal("El campo [Cantidad] es obligatorio. Debe ser un valor mayor a 0.", Problem(Sub() CLS_Funciones.FieldIsValid(cantidad)))

            ' The pattern is checked only when asked; a message with {0} gets the field's description.
            Dim placa = Item(New TextEdit With {.Text = "AB-12"}, eCartaPorteSeccion.Figura, "Placa")
            Assert.Null(Problem(Sub() CLS_Funciones.FieldIsValid(placa)))
            Assert.Equal("El valor del campo [Placa] no tiene el formato correcto (^[A-Za-z0-9]{6,7}$).", Problem(Sub() CLS_Funciones.FieldIsValid(placa, True)))
            Assert.Equal("[Placa] sin guiones", Problem(Sub() CLS_Funciones.FieldIsValid(placa, True, "[{0}] sin guiones")))

            ' A field the registry does not know leaves the editor without its rules.
            Assert.Equal("No se recibió el objeto necesario en el campo [Inexistente].", Problem(Sub() CLS_Funciones.FieldIsValid(Item(New TextEdit(), eCartaPorteSeccion.Detalles, "Inexistente"))))

            ' A conditioned field turns mandatory under the transports it names and is hidden under the others.
            Dim aereo = Item(New SpinEdit(), eCartaPorteSeccion.eMercancias, "PesoNetoTotal", eTipoTransporte.TransporteAereo)
            Assert.Equal(LayoutVisibility.Always, aereo.Visibility)
            Assert.NotNull(Problem(Sub() CLS_Funciones.FieldIsValid(aereo)))
            Dim autotransporte = Item(New SpinEdit(), eCartaPorteSeccion.eMercancias, "PesoNetoTotal")
            Assert.Equal(LayoutVisibility.Never, autotransporte.Visibility)
            Assert.Null(Problem(Sub() CLS_Funciones.FieldIsValid(autotransporte)))
            CLS_Funciones.ChangeFieldTypeMandatory(autotransporte, eTipoObligacion.Obligatorio)
            Assert.Equal("El campo [Peso neto total] es obligatorio. Debe ser un valor mayor a 0.", Problem(Sub() CLS_Funciones.FieldIsValid(autotransporte)))
        End Using
    End Sub

    <Fact>
    Public Sub CatalogKeysAreCheckedAgainstTheirHelp()
        Using New FreshDatabase()
            DownloadCatalogs()
            Dim bienes As New ButtonEdit With {.Text = "99999999"}
            Item(bienes, eCartaPorteSeccion.Detalles, "BienesTransp")
            ' As the goods dialog joins them: leaving the editor checks the key.
            AddHandler bienes.Validating, Sub(s, e) e.Cancel = Not CLS_Funciones.ExistsInCatalog(s)
            Dim fields As New List(Of Control) From {New TextEdit(), bienes}
            Assert.Equal("El valor del campo [Bienes transportados] no es válido: La clave ""99999999"" no existe en el catálogo.", Problem(Sub() CLS_Funciones.VerifyHelpsValues(fields)))
            bienes.Text = " 15101505 "
            Assert.Null(Problem(Sub() CLS_Funciones.VerifyHelpsValues(fields)))
            Assert.Equal("", bienes.ErrorText)
            ' A filter narrows the catalog further.
            Assert.False(CLS_Funciones.ExistsInCatalog(bienes, New Text.StringBuilder("[MATERIAL_PELIGROSO] = '0'")))
            Assert.Equal("No se recibió el control necesario para validar el campo.", Problem(Sub() CLS_Funciones.ExistsInCatalog(New TextEdit())))
        End Using
    End Sub

End Class

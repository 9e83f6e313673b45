''' <summary>
''' Matches local foods to two remote lists. Foods with a local foodcode are found among the firm's
''' items by source code. Foods without one are found among the clinic's items by name.
''' LoadResources must run before any lookup or upload, because every field it fills stays Nothing
''' until then.
''' </summary>
Public Class FoodManager

    ' ================================================================================
    ' SECTION A: Variables and properties
    ' ================================================================================

    Private ReadOnly _clinicStudio As ClinicStudioClient
    Private ReadOnly _clinicId As Integer

    ' Clinic-studio údaje (načítané z loadResources):
    Private _clinicStudioItems As Dictionary(Of String, FoodItemResponse)    ' slovník záznamov v sheets (právoplatné potraviny firmy): sourceCode > item 
    ''' <summary>
    ''' Both dictionaries are built with ToDictionary, so a repeated source code or a repeated name
    ''' makes LoadResources throw.
    ''' </summary>
    Private _clinicFoodItems As Dictionary(Of String, FoodItemResponse)      ' slovník záznamov v clinic-studio pre danú ambulanciu : itemName  > item 

    ' Lokálne data (načítané z loadResources):
    Private _localItems As List(Of LocalFoodItemAndUnit) ' zoznam položiek lokálnych potravín
    ''' <summary>
    ''' Holds every FoodList column, so GetNutrients can read nutrient columns from these rows by
    ''' name.
    ''' </summary>
    Private _localRawItems As DataTable   ' raw data table s potravinami
    ' ================================================================================
    ' SECTION B: Public methods
    ' ================================================================================

    ''' <summary>
    ''' Constructor.
    ''' </summary>
    ''' <param name="clinicStudio">Clinic studio client.</param>
    ''' <param name="clinicID">Clinic ID.</param>
    Sub New(clinicStudio As ClinicStudioClient, clinicId As Integer)
        _clinicStudio = clinicStudio
        _clinicId = clinicId
    End Sub

    ''' <summary>
    ''' Load general clinic food items and alternatives for locally used
    ''' </summary>
    Public Sub LoadResources()
        ' Get firm's items
        _clinicStudioItems = _clinicStudio.GetFoodItems.ToDictionary(Function(item) item.SourceItemCode)
        ' Get clinic-studio items
        _clinicFoodItems = _clinicStudio.GetClinicFoodItems(New ClinicRequest() With
                                                            {
                                                                .ClinicId = _clinicID
                                                            }).ToDictionary(Function(item) item.Name)
        ' Load local items. Used to map between clinic-studio's items and local.
        _localItems = LoadLocalFoodItems()

        ' Load rows with local items. Used to complete clinic-studio's table.
        _localRawItems = LoadLocalRawItems()
    End Sub


    ''' <summary>
    '''  Create food sheet
    ''' </summary>
    ''' <param name="patientId">Patient ID.</param>
    ''' <param name="visitId">Visit ID.</param>
    ''' <param name="isPlan">Indicator for the sheet type (PLAN - true, SCAN - false)</param>
    ''' <param name="title">Title.</param>
    ''' <returns>FoodSheet object</returns>
    Public Function CreateSheet(patientId As Integer, visitId As Integer, isPlan As Boolean, title As String) As FoodSheetManager
        Dim request As New CreateSheetRequest() With
            {
            .ClinicId = _clinicId,
            .visitid = visitId,
            .IsPlan = isPlan,
            .title = title
            }
        ' The patient ID is not part of the request; it only goes to the returned sheet manager,
        ' together with the new sheet ID.
        Dim response As SheetResponse = _clinicStudio.CreateSheet(request)
        Dim sheetId As Integer = response.id
        Return New FoodSheetManager(Me, _clinicStudio, sheetId, patientId, _clinicId)
    End Function


    ''' <summary>
    ''' Update estimated figures from visits first sheet to all its other sheets.
    ''' </summary>
    ''' <param name="visitId">Visit ID</param>
    ''' <param name="isPlan">Sheet's type (Plan or Scan)</param>
    Public Sub UpdateVisitSheetsFigures(visitId As Integer, isPlan As Boolean)
        Dim request = New UpdateVisitSheetsFiguresRequest() With
            {
            .clinicId = _clinicId,
            .visitid = visitId,
            .isPlan = isPlan
            }
        ' The copying of figures happens on the remote service; no local state changes.
        _clinicStudio.UpdateVisitSheetsFigures(request)
    End Sub


    ''' <summary>
    ''' Returns the clinic studio food item and unit according to the local item and unit names.
    ''' </summary>
    ''' <param name="itemName">Food nane.</param>
    ''' <param name="unitName">Unit name.</param>
    ''' <returns>FoodItemAndUnit object if exists; otherwise nothing.</returns>
    Public Function GetCsFoodItemAndUnit(itemName As String, unitName As String) As FoodItemAndUnit
        ' Find local food item and return nothing if not found:
        Dim localItem As LocalFoodItemAndUnit = FindLocalFoodItemAndUnit(itemName, unitName)
        If localItem Is Nothing Then Return Nothing

        ' Try to find the appropiate clinic-studio item
        If Not localItem.FoodCode.HasValue Then
            ' Get the clinic-studio item non-exsitent in sheets:
            If Not _clinicFoodItems.ContainsKey(itemName) Then Return Nothing
            ' Foods without a foodcode exist remotely only as clinic items uploaded by
            ' SendMissingClinicFoodItems under the same FoodName, so the match is by exact name.
            Dim csFoodItem As FoodItemResponse = _clinicFoodItems(itemName)

            ' Find the clinic-studio unit:
            Dim csUnit As FoodItemResponse.UnitObj = csFoodItem.Units.FirstOrDefault(Function(unit) unit.Name = unitName)
            ' On this path the unit must match by exact name; there is no fallback by weight.
            If csUnit Is Nothing Then Return Nothing

            ' Set the wanted output
            Return New FoodItemAndUnit() With {.FoodItemId = csFoodItem.Id, .UnitId = csUnit.Id, .UnitWeight = csUnit.Weight}

        Else
            ' Find the clinic-studio item:
            Dim csFoodItem As FoodItemResponse = FindCsFoodItemByLocalItem(localItem.FoodCode.Value)
            If csFoodItem Is Nothing Then Return Nothing

            ' Find the unit:
            Dim csUnit As FoodItemResponse.UnitObj = csFoodItem.Units.Where(Function(unit) unit.Name = unitName).FirstOrDefault
            ' As a fallback, any remote unit with the same weight is taken. For example, a local
            ' "cup" of 240 matches a remote unit of weight 240 under a different name.
            If csUnit Is Nothing Then csUnit = csFoodItem.Units.Where(Function(unit) unit.Weight = localItem.UnitWeight).FirstOrDefault
            ' If no unit matches, UnitId stays Nothing and the local unit weight is used, so the
            ' caller still gets a food with a weight.
            Return New FoodItemAndUnit() With {.FoodItemId = csFoodItem.Id, .UnitId = csUnit?.Id, .UnitWeight = If(csUnit?.Weight, localItem.UnitWeight)}
        End If
    End Function

    ''' <summary>
    ''' Sends clinic studion items that are missing in it. 
    ''' After the code loads again the resources.
    ''' </summary>
    Public Sub SendMissingClinicFoodItems()
        ' Find all local raw data rows with missing foodcode:

        Dim missingFoods As DataRow() = _localRawItems.Select("foodcode = 0")
        ' Only foods without a firm code are uploaded, and only when no clinic item already has
        ' that exact name. After the reload below, a repeated call finds them and creates nothing.
        For Each row As DataRow In missingFoods
            Dim foodName As String = row.Field(Of String)("FoodName")

            ' Find equivalent clinic-studio item ID according to item name
            If _clinicFoodItems.ContainsKey(foodName) Then
                ' Food already exist

            Else
                ' Food is missing
                CreateFoodItem(row)
            End If
        Next

        ' The reload is needed so later name lookups find the new items. The firm items and the
        ' local data are not reloaded. If an upload throws, this line is not reached.
        _clinicFoodItems = _clinicStudio.GetClinicFoodItems(
                                                                New ClinicRequest() With
                                                                    {
                                                                    .ClinicId = _clinicId
                                                                    }
                                                           ).ToDictionary(Function(item) item.Name)

    End Sub

    Private Sub CreateFoodItem(row As DataRow)
        ' The units are the entries parsed from this food's Units text. If there are none, an
        ' empty list is sent.
        Dim itemsOfGivenId As IEnumerable(Of LocalFoodItemAndUnit) = _localItems.Where(Function(item) item.FoodId = row.Field(Of Integer)("ID"))
        Dim units As List(Of CreateFoodItemRequest.KeyToValueObj) = itemsOfGivenId.Select(Function(item) New CreateFoodItemRequest.KeyToValueObj With {.KeyName = item.UnitName, .KeyValue = item.UnitWeight}).ToList

        Dim request As New CreateFoodItemRequest() With
        {
            .ClinicId = _clinicId,
            .FoodItemName = row.Field(Of String)("FoodName"),
            .Units = units,
            .Nutrients = GetNutrients(row)
        }
        _clinicStudio.CreateFoodItem(request)
    End Sub

    Private Function GetNutrients(row As DataRow) As List(Of CreateFoodItemRequest.KeyToValueObj)
        ' Keys are the remote nutrient names. Keys set to Nothing are still sent, with no value,
        ' so every key is always present in the request.
        Dim nutrientValues As New Dictionary(Of String, Decimal?)
        ' Load nutrient values from local row:
        nutrientValues("Calories") = row.Field(Of Double?)("אנרגיה")
        nutrientValues("Protein") = row.Field(Of Double?)("חלבון")
        nutrientValues("Carbohydrates") = row.Field(Of Double?)("פחמימות")
        nutrientValues("Sugars") = Nothing
        nutrientValues("Fat") = row.Field(Of Double?)("שומן כולל")
        nutrientValues("SaturatedFat") = row.Field(Of Double?)("שומן רווי")
        nutrientValues("TransFattyAcids") = Nothing
        nutrientValues("Cholesterol") = row.Field(Of Double?)("כולסטרול")
        nutrientValues("Sodium") = row.Field(Of Double?)("נתרן")
        nutrientValues("VitaminA") = row.Field(Of Double?)("ויטמין A )")
        nutrientValues("VitaminB6") = row.Field(Of Double?)("ויטמין 6B")
        nutrientValues("VitaminB12") = row.Field(Of Double?)("ויטמין 21B")
        nutrientValues("VitaminC") = row.Field(Of Double?)("ויטמין C")
        nutrientValues("VitaminD") = Nothing
        nutrientValues("VitaminE") = row.Field(Of Double?)("ויטמין E")
        nutrientValues("VitaminK") = Nothing
        nutrientValues("DietaryFiber") = row.Field(Of Double?)("סיבים תזונתיים")
        nutrientValues("Iron") = row.Field(Of Double?)("ברזל")
        nutrientValues("Calcium") = row.Field(Of Double?)("סידן")
        nutrientValues("Zinc") = row.Field(Of Double?)("אבץ")
        nutrientValues("Selenium") = Nothing
        nutrientValues("Copper") = row.Field(Of Double?)("נחושת")
        nutrientValues("Manganese") = Nothing
        nutrientValues("Potassium") = row.Field(Of Double?)("אשלגן")
        nutrientValues("Carotene") = row.Field(Of Double?)("קרוטן")
        nutrientValues("Thiamin") = row.Field(Of Double?)("תיאמין")
        nutrientValues("Riboflavin") = row.Field(Of Double?)("ריבופלאוין")
        nutrientValues("Niacin") = row.Field(Of Double?)("ניאצין")
        nutrientValues("PantothenicAcid") = Nothing
        nutrientValues("Folate") = Nothing
        nutrientValues("Biotin") = Nothing
        nutrientValues("Phosphorus") = Nothing
        nutrientValues("Iodine") = Nothing
        nutrientValues("Magnesium") = row.Field(Of Double?)("מגנזיום")
        nutrientValues("Alcohol") = row.Field(Of Double?)("כהל")
        nutrientValues("Moisture") = row.Field(Of Double?)("לחות")
        ' Export nutrients values to create food item:
        Dim nutrients As New List(Of CreateFoodItemRequest.KeyToValueObj)
        For Each pair In nutrientValues
            nutrients.Add(New CreateFoodItemRequest.KeyToValueObj() With {.KeyName = pair.Key, .KeyValue = pair.Value})
        Next
        Return nutrients
    End Function

    ''' <summary>
    ''' Returns the clinic studio food item and suitable weight for the local food item and unit name.
    ''' </summary>
    ''' <param name="itemName">Food nane.</param>
    ''' <param name="unitWeight">Unit weight.</param>
    ''' <returns>FoodItemAndUnit object if exists; otherwise nothing.</returns>
    Public Function GetCsFoodItemAndWeight(itemName As String, unitWeight As Single) As FoodItemAndUnit
        ' Find local food item and return nothing if not found:
        Dim localItem As LocalFoodItemAndUnit = FindLocalFoodItem(itemName)
        ' The first local entry with this name is used whatever its unit; the returned weight is
        ' always the caller's.
        If localItem Is Nothing Then Return Nothing

        ' Try to find the appropiate clinic-studio item
        If Not localItem.FoodCode.HasValue Then
            ' Get the clinic-studio item non-exsitent in sheets:
            If Not _clinicFoodItems.ContainsKey(itemName) Then Return Nothing
            Dim csFoodItem As FoodItemResponse = _clinicFoodItems(itemName)

            ' Set the wanted output
            Return New FoodItemAndUnit() With {.FoodItemId = csFoodItem.Id, .UnitId = Nothing, .UnitWeight = unitWeight}

        Else
            ' Find the clinic-studio item:
            Dim csFoodItem As FoodItemResponse = FindCsFoodItemByLocalItem(localItem.FoodCode.Value)
            If csFoodItem Is Nothing Then Return Nothing

            ' Return object independent of unit but with weight
            Return New FoodItemAndUnit() With {.FoodItemId = csFoodItem.Id, .UnitId = Nothing, .UnitWeight = unitWeight}

        End If
    End Function

    ''' <summary>
    ''' Returns the clinic studio food id according the local food item name.
    ''' </summary>
    ''' <param name="itemName">Food nane.</param>
    ''' <returns>Food Item Id if exists; otherwise nothing.</returns>
    Public Function GetCsFoodItemId(itemName As String) As Long?
        ' Unlike the two lookups above, a food without a foodcode always gives Nothing here, even
        ' if a clinic item has that name.
        Dim localFoodItem As LocalFoodItemAndUnit = FindLocalFoodItem(itemName)
        If localFoodItem Is Nothing Then Return Nothing
        If localFoodItem.FoodCode Is Nothing Then Return Nothing

        Dim csFoodItem As FoodItemResponse = FindCsFoodItemByLocalItem(localFoodItem.FoodCode)

        Return If(csFoodItem Is Nothing, Nothing, CType(csFoodItem.Id, Long?))
    End Function
    ' ================================================================================
    ' SECTION G: Private methods- Local data
    ' ================================================================================

    Private Function LoadLocalFoodItems() As List(Of LocalFoodItemAndUnit)
        ' Connect to the local database:
        Dim connString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=FoodList.mdb;Jet OLEDB:Database Password=<db-password>;"
        Dim reader As System.Data.OleDb.OleDbDataReader
        ' The relative path is resolved against the working directory. The Jet 4.0 provider exists
        ' only for 32-bit processes.
        Dim connection As New System.Data.OleDb.OleDbConnection(connString)

        connection.Open()

        ' Read food items with their units
        Dim command = New System.Data.OleDb.OleDbCommand(
            "SELECT FoodList.ID                 AS  FoodId,
        FoodList.foodcode           AS  FoodCode,
        FoodList.FoodName           AS  FoodName,
        FoodList.Units              AS  Units,
        FoodUnits.Measure           AS  UnitName,
        FoodUnits.[final wtAp05]    AS  UnitWeight
FROM FoodList 
LEFT JOIN FoodUnits 
ON FoodList.foodcode = FoodUnits.foodcode;", connection)

        Dim adapter As New OleDb.OleDbDataAdapter(command)
        Dim table As New DataTable()
        adapter.Fill(table)
        connection.Close()

        ' Load items and at the same time elaborate units string
        Dim localItems As New List(Of LocalFoodItemAndUnit)
        For Each row As DataRow In table.Rows
            Dim foodId As Integer = row.Field(Of Integer)("FoodId")
            ' foodcode must be a non-null number, because Field(Of Double) throws on DBNull.
            Dim foodCode As Double = row.Field(Of Double)("FoodCode")
            Dim itemName As String = row.Field(Of String)("FoodName")
            Dim units As String = row.Field(Of String)("Units")
            Dim unitName As String = row.Field(Of String)("UnitName")
            ' The weight is read as text and parsed only when it is used below.
            Dim unitWeight As String = row.Field(Of String)("UnitWeight")

            ' Code 0 marks a food without a firm code. Its units come from the Units text, one
            ' "name = weight" per line; for example, "cup = 240" gives unit "cup" with weight
            ' "240". Every line must contain "=", or the index throws.
            If foodCode = 0 Then
                ' On .NET Framework, the string separator is narrowed to its first character, the
                ' carriage return. Trim then strips the line feed left at the start of each later
                ' line.
                For Each subUnit As String In units.Split(vbNewLine)
                    Dim initialUnitArray() As String = subUnit.Split("=")
                    unitName = initialUnitArray(0).Trim()
                    unitWeight = initialUnitArray(1).Trim()
                    Dim localFoodItem As New LocalFoodItemAndUnit() With
                        {
                            .FoodId = foodId,
                            .FoodCode = Nothing,
                            .ItemName = itemName,
                            .UnitName = unitName,
                            .UnitWeight = unitWeight
                            }
                    localItems.Add(localFoodItem)
                Next
            Else
                ' A weight that is non-numeric or missing becomes 100. For example, "30" stays 30,
                ' while "" or null gives 100.
                Dim localFoodItem As New LocalFoodItemAndUnit() With
                    {
                        .FoodId = foodId,
                        .FoodCode = CType(foodCode, Long),
                        .ItemName = itemName,
                        .UnitName = unitName,
                        .UnitWeight = If(IIf(IsNumeric(unitWeight), unitWeight, Nothing), 100)
                        }
                localItems.Add(localFoodItem)
            End If
        Next

        ' Return local items with unit
        Return localItems
    End Function

    Private Function LoadLocalRawItems() As DataTable
        ' Connect to the local database:
        Dim connString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=FoodList.mdb;Jet OLEDB:Database Password=<db-password>;"
        Dim reader As System.Data.OleDb.OleDbDataReader
        Dim connection As New System.Data.OleDb.OleDbConnection(connString)

        connection.Open()

        ' Read food items
        Dim command = New System.Data.OleDb.OleDbCommand("SELECT * FROM FoodList", connection)

        ' Fill the DataTable with the data
        Dim adapter As New OleDb.OleDbDataAdapter(command)
        Dim table As New DataTable()
        adapter.Fill(table)

        connection.Close()

        Return table
    End Function

    Private Function FindLocalFoodItem(ByVal itemName As String) As LocalFoodItemAndUnit
        Dim selectedItems As IEnumerable(Of LocalFoodItemAndUnit) =
            _localItems.Where(Function(item) item.ItemName = itemName)
        ' Load order decides the result: a food with several units returns its first unit row.
        Return selectedItems.FirstOrDefault()
    End Function

    ''' <summary>
    ''' Finds local food item and unit if exist.
    ''' </summary>
    ''' <param name="itemName">Food item name.</param>
    ''' <param name="unitname">Unit name for the given food item.</param>
    ''' <returns>If exists the LocalFoodItemAndUnit object; otherwise nothing.</returns>
    Private Function FindLocalFoodItemAndUnit(ByVal itemName As String, ByVal unitName As String) As LocalFoodItemAndUnit
        Dim selectedItems As IEnumerable(Of LocalFoodItemAndUnit) =
            _localItems.Where(Function(item) item.ItemName = itemName And item.UnitName = unitName)
        Return selectedItems.FirstOrDefault()
    End Function

    ' ================================================================================
    ' SECTION H: Private methods- Clinic studio data
    ' ================================================================================

    ''' <summary>
    ''' Searches in clinic studio for item according to local foodcode got from local db.
    '''</summary>
    ''' <param name="foodCode">Food code.</param>
    ''' <returns>If exist the food item; otherwise nothing.</returns>
    Private Function FindCsFoodItemByLocalItem(foodCode As Long) As FoodItemResponse
        ' The Long code is turned into its decimal text before the lookup. For example, 12345
        ' becomes "12345", so SourceItemCode must have exactly that form, with no leading zeros or
        ' decimals.
        If Not _clinicStudioItems.ContainsKey(foodCode) Then Return Nothing
        Return _clinicStudioItems(foodCode)
    End Function

End Class

''' <summary>
''' Turns a scanned barcode string into fields on a caller-supplied IPosBarcode, such as item
''' number, price, quantity, store and register data and a type code, and returns that same object
''' whenever it returns one. GetBarCodeResult first passes configured scale-exemption prefixes
''' through unchanged. It then tries the caller's barcode diagrams through decodeBarcodeByDiagram,
''' which uses getDiagramPrefix to pick a matching diagram, fillOutDiagramParts to cut the barcode
''' into field runs, assignDiagramPartToBarcode to store each run and getDiagramType for the type
''' code. If no diagram applies, an ordered chain of fixed formats is tried, ending in the GS1,
''' customer-card and plain-item cases. Tuning comes from the settings dictionary given to the
''' constructor, and several decoding failures are reported through SendError instead of thrown.
''' </summary>
Public Class BarcodeCommonHelper
	Public Event SendError(ByVal msg As String)
	''' <summary>
	''' The keys ScaleCalcExemptions, PriceLengthInBarcode, SKULengthInBarcode, CalcQtyFromBarcode,
	''' EnableGS1Barcodes and CustCardRange are read with the indexer, so each must exist once its
	''' branch is reached; ScaleCalcExemptions is read on every call.
	''' </summary>
	Private m_Settings As Dictionary(Of String, String)
	''' <summary>
	''' Field letters of a diagram: Q fills Qty, $ fills Price, U and P fill ItemNo, D only raises
	''' SendError and C sets nothing; every other character is a literal, and a backslash makes the
	''' next character literal too.
	''' </summary>
	Private m_barcodeDiagramCharacters As List(Of Char) = New List(Of Char) From {
		"Q"c,
		"D"c,
		"$"c,
		"U"c,
		"P"c,
		"C"c
	}

	Public Sub New(ByVal settings As Dictionary(Of String, String))
		' The caller's dictionary object itself is kept, so later changes the caller makes to it
		' are seen here.
		m_Settings = settings
	End Sub

	''' <summary>
	''' Branches are tested in order and the first match wins, so the three-dot check must stay
	''' before the two-dot ones and the fixed-length numeric case before the anywhere-".." case.
	''' ScannedValue is set on the diagram and legacy paths, not for scale exemptions.
	''' </summary>
	Public Overridable Function GetBarCodeResult(ByVal text As String, ByVal barcodeDiagrams As List(Of String), ByVal barcodeExceptions As List(Of String), ByVal bc As IPosBarcode, ByVal RegNoLengthInBarcode As Integer) As IPosBarcode
		'For Scale Exemptions we return the raw number.
		If BarcodeIsScaleExemption(text) Then
			bc.ItemNo = text
			bc.BarcodeType = 0
			Return bc
		End If
		Dim barCodeTypeUpdated As IPosBarcode = Nothing
		'Check if Barcode Diagram covers the current Barcode
		If barcodeDiagrams IsNot Nothing AndAlso barcodeDiagrams.Count > 0 Then
			' A throw inside diagram decoding is reported and then treated like no match, so the
			' legacy formats still run.
			Try
				barCodeTypeUpdated = decodeBarcodeByDiagram(text, barcodeDiagrams, barcodeExceptions, bc)
			Catch ex As Exception
				RaiseEvent SendError("Could not decode barcode by diagram. Message: " & ex.Message & " " & ex.StackTrace)
			End Try
		End If

		'If we got a result back then no need to process it further
		If barCodeTypeUpdated IsNot Nothing Then Return barCodeTypeUpdated

		'If there was no result back then run legacy logic
		bc.ScannedValue = text


		' A null text passes the scale and diagram checks without a result and leaves here with
		' only ScannedValue set.
		If text Is Nothing Then Return bc

		' Layout is "<<", the item number, five quantity digits and five price digits, both in
		' hundredths: "<<12345" & "00150" & "01999" (17 chars) gives ItemNo "12345", Qty 1.5 and
		' Price 19.99.
		If (text.Length > 12) AndAlso (text.Substring(0, 2) = "<<") Then
			bc.Qty = CDbl(text.Substring(text.Length - 10, 5)) * 0.01 'Parse Quantity
			bc.Price = CDbl(text.Substring(text.Length - 5, 5)) * 0.01 'Parse Price
			bc.ItemNo = text.Substring(2, text.Length - 12)
			bc.BarcodeType = 2 'Cope Quantity > Barcode
		ElseIf (text.Length > 7) AndAlso (text.Substring(0, 3) = "...") Then 'New kind of Price barcode
			bc.ItemNo = text
			bc.BarcodeType = 6
		ElseIf (text.Length > 11) AndAlso ((text.Substring(0, 2) = ">>") OrElse (text.Substring(0, 2) = "..")) Then 'Price barcode
			' Fixed positions after the marker: two store chars, the register chars, a date as
			' three two-char pieces, then the sale number as the rest. With RegNoLengthInBarcode
			' 3, ">>05" & "123" & "010224" & "77" gives StoreID "05", RegNo "123", date text
			' "01/02/24" and POSSaleNo "77".
			bc.StoreID = text.Substring(2, 2)
			Dim registerLength As Integer = RegNoLengthInBarcode ' Registry Total 4..15 - 1 Storagelocation - 3 Date - 1 Document no
			If registerLength < 2 Then registerLength = 2
			bc.RegNo = text.Substring(4, registerLength)
			' From here registerLength is how far the later fields shift past the base two
			' register chars; it is 0 when two are used.
			registerLength -= 2
			Try
				' CDate reads the joined text in the current culture's date order, and a parse
				' failure leaves BarcodeDate empty instead of failing the scan.
				bc.BarcodeDate = CDate(text.Substring(6 + registerLength, 2) & "/" & text.Substring(8 + registerLength, 2) & "/" & text.Substring(10 + registerLength, 2))
			Catch ex As Exception
				bc.BarcodeDate = Nothing
			End Try
			bc.POSSaleNo = text.Substring(12 + registerLength, text.Length - (12 + registerLength))
			bc.BarcodeType = 1
		ElseIf (((text.Length = 12) AndAlso (text.Substring(0, 1) = "2")) OrElse ((text.Length = 13) AndAlso (text.Substring(0, 1) = "2")) OrElse ((text.Length = 13) AndAlso (text.Substring(0, 2) = "02"))) AndAlso CDbl(m_Settings("PriceLengthInBarcode")) > 0 Then
			' A 13-char code starting "02" is cut to its last 12 chars before slicing.
			If (text.Length = 13) AndAlso (text.Substring(0, 2) = "02") Then
				text = text.Substring(1, 12)
			End If
			Try
				' The price is the PriceLengthInBarcode digits just before the last char, in
				' hundredths: with price length 4, "2012345019997" takes chars 8-11, "1999",
				' giving 19.99. A bad slice gives 0.
				bc.Price = CDbl(text.Substring(CInt(text.Length - 1 - CDbl(m_Settings("PriceLengthInBarcode"))), CInt(m_Settings("PriceLengthInBarcode")))) * 0.01 'Parse Price
			Catch ex As Exception
				bc.Price = 0
			End Try
			' With SKULengthInBarcode 5 or less, the SKU is the digits ending six chars from the
			' end, so length 5 on "2012345019997" takes chars 2-6, "12345"; above 5 it is read
			' from the second char.
			If CDbl(m_Settings("SKULengthInBarcode")) <= 5 Then 'This Logic is here for backwards compatibility
				bc.ItemNo = text.Substring(CInt(text.Length - 6 - CDbl(m_Settings("SKULengthInBarcode"))), CInt(m_Settings("SKULengthInBarcode"))) 'Get SKU
			Else 'New Logic. Get first digit as well and strip away result
				bc.ItemNo = text.Substring(1, CInt(m_Settings("SKULengthInBarcode"))) 'Get SKU
			End If
			bc.BarcodeType = 3
		ElseIf text.IndexOf("..") >= 0 Then
			' Splits at the first "..": "12345..1999" gives ItemNo "12345" and Price 19.99. When
			' the setting is true, Qty is left untouched and the type is 3; otherwise Qty is
			' forced to 1 and the type is 2.
			If CBool(m_Settings("CalcQtyFromBarcode")) Then
				Try
					bc.Price = CDbl(text.Substring(text.IndexOf("..") + 2, text.Length - (text.IndexOf("..") + 2))) * 0.01 'Parse Price
				Catch ex As Exception
					bc.Price = 0
				End Try
				bc.ItemNo = text.Substring(0, text.IndexOf("..")) 'Get SKU from position
				bc.BarcodeType = 3
			Else
				Try
					bc.Price = CDbl(text.Substring(text.IndexOf("..") + 2, text.Length - (text.IndexOf("..") + 2))) * 0.01 'Parse Price
				Catch ex As Exception
					bc.Price = 0
				End Try
				bc.ItemNo = text.Substring(0, text.IndexOf("..")) 'Get SKU from position
				bc.Qty = 1
				bc.BarcodeType = 2
			End If
		ElseIf (text.Length >= 25) AndAlso (m_Settings("EnableGS1Barcodes").ToUpper() = "TRUE") Then
			' Each identifier is found by the first occurrence of its digits in the remaining
			' text, and its chunk is removed before the next search. "01" & "00012345678905" &
			' "3203001500" & "39221999" (34 chars) gives ItemNo "00012345678905" when
			' SKULengthInBarcode is 0, Qty 1.5, Price 13.33 and type 2.
			Dim itemFound As Boolean = False
			Dim qtyFound As Boolean = False
			Dim priceFound As Boolean = False
			Dim gs1Text As String = text

			' "01" needs 14 chars after it; with SKULengthInBarcode above 0, only that many chars,
			' ending just before the 14th, are kept.
			If gs1Text.IndexOf("01") >= 0 And gs1Text.IndexOf("01") <= gs1Text.Length - 16 Then
				If CDbl(m_Settings("SKULengthInBarcode")) > 0 Then
					bc.ItemNo = gs1Text.Substring(CInt((gs1Text.IndexOf("01") + 15) - CDbl(m_Settings("SKULengthInBarcode"))), CInt(m_Settings("SKULengthInBarcode")))
				Else
					bc.ItemNo = gs1Text.Substring(gs1Text.IndexOf("01") + 2, 14)
				End If
				itemFound = True
				gs1Text = gs1Text.Remove(gs1Text.IndexOf("01"), 16)
			End If

			If gs1Text.IndexOf("320") >= 0 And gs1Text.IndexOf("320") <= gs1Text.Length - 10 Then
				' The fourth char is the decimal count: "3203001500" gives 1500 / 10^3 = 1.5.
				bc.Qty = CDbl(gs1Text.Substring(gs1Text.IndexOf("320") + 4, 6)) * (1 / (10 ^ CDbl(gs1Text.Substring(gs1Text.IndexOf("320") + 3, 1))))
				gs1Text = gs1Text.Remove(gs1Text.IndexOf("320"), 10)
				qtyFound = True
			End If

			If gs1Text.IndexOf("392") >= 0 Then
				' The amount runs to the end of the text with the fourth char as its decimal
				' count, and Price becomes amount over quantity rounded to cents, so 19.99 / 1.5
				' gives 13.33. Without a found non-zero quantity Price stays unset, yet priceFound
				' still becomes True.
				Dim price As Decimal = CDbl(gs1Text.Substring(gs1Text.IndexOf("392") + 4, gs1Text.Length - (gs1Text.IndexOf("392") + 4))) * (1 / (10 ^ CDbl(gs1Text.Substring(gs1Text.IndexOf("392") + 3, 1))))
				If price <> 0 Then
					If qtyFound = True AndAlso bc.Qty <> 0 Then
						bc.Price = Math.Round((price / bc.Qty), 2, MidpointRounding.AwayFromZero)
					End If
				End If
				priceFound = True
			End If

			' An item found without a quantity falls to the last case, keeping its GS1 item number
			' but getting type 0.
			If itemFound = True AndAlso qtyFound <> False AndAlso priceFound <> False Then
				'CPN with price
				bc.BarcodeType = 2
			ElseIf itemFound = True AndAlso qtyFound <> False Then
				'If GS1 Barcode not containing price
				bc.BarcodeType = 7
			Else
				'Not a UPC item barcode
				bc.BarcodeType = 0
				If String.IsNullOrEmpty(bc.ItemNo) Then
					bc.ItemNo = text
				End If
			End If
		Else
			' Whatever is left is an item unless CustCardRange is set and the text falls in one of
			' its ranges.
			If m_Settings("CustCardRange") <> String.Empty AndAlso isCustCard(text, m_Settings("CustCardRange")) Then
				bc.ItemNo = text
				bc.BarcodeType = 5
			Else
				bc.ItemNo = text
				bc.BarcodeType = 0
			End If
		End If

		Return bc
	End Function


	''' <summary>
	''' Ranges are comma-separated inclusive "low-high" pairs compared as decimals: with
	''' "1000-1999,5000-5999", 5123 matches and 2500 does not. A non-numeric scan gives False, and a
	''' malformed entry reached before a match gives False through the catch.
	''' </summary>
	Private Function isCustCard(ByVal scanNo As String, ByVal custCardRange As String) As Boolean
		Dim sanNoDecimal As Decimal
		Try

			If custCardRange <> String.Empty AndAlso IsNumeric(scanNo) Then
				sanNoDecimal = CDec(scanNo)
				For Each custCardRangeItem In custCardRange.Split(","c)
					Dim subitems = custCardRangeItem.Split("-"c)
					If sanNoDecimal >= CDec(subitems(0)) AndAlso sanNoDecimal <= CDec(subitems(1)) Then
						Return True
					End If
				Next
			End If

			Return False

		Catch ex As Exception
			Return False
		End Try


	End Function

	''' <summary>
	''' Entries are prefixes, and empty entries from stray commas are skipped, so "21,,23" exempts
	''' codes starting with 21 or 23; an empty setting exempts nothing.
	''' </summary>
	Private Function BarcodeIsScaleExemption(ByVal text As String) As Boolean
		If Not m_Settings("ScaleCalcExemptions") = String.Empty Then
			For Each exemption As String In m_Settings("ScaleCalcExemptions").Split(CChar(","))
				If Not exemption Is Nothing AndAlso Not exemption = String.Empty AndAlso Not text Is Nothing Then
					If text.StartsWith(exemption) Then Return True
				End If
			Next
		End If
		Return False
	End Function

	''' <summary>
	''' Nothing means no diagram applied and sends the caller to the legacy formats. An exact match
	''' in exceptions short-circuits to a plain item carrying the whole barcode.
	''' </summary>
	Private Function decodeBarcodeByDiagram(ByVal barcode As String, ByVal diagrams As List(Of String), ByVal exceptions As List(Of String), ByVal bc As IPosBarcode) As IPosBarcode
		If diagrams Is Nothing OrElse diagrams.Count = 0 Then Return Nothing

		If Not exceptions Is Nothing AndAlso exceptions.Count > 0 AndAlso exceptions.Contains(barcode) Then
			bc.BarcodeType = BarCodeTypes.Item
			bc.ScannedValue = barcode
			bc.ItemNo = barcode
			Return bc
		End If

		For Each diagram In diagrams
			' The first two diagram chars are type and a skipped char, and a backslash takes no
			' position, so the barcode must be that much shorter. The first matching diagram wins.
			If barcode IsNot Nothing AndAlso barcode.Length = (diagram.Replace("\", "").Length - 2) Then
				Dim PrefixPartOfDiagram = getDiagramPrefix(diagram)
				' Only literals before the first field letter are compared; fillOutDiagramParts
				' steps over later literals without checking them.
				If barcode.Substring(0, PrefixPartOfDiagram.Length) = PrefixPartOfDiagram Then
					bc.ScannedValue = barcode
					bc = fillOutDiagramParts(diagram, barcode, bc)
					bc.BarcodeType = getDiagramType(diagram)
					Return bc
				End If
			End If
		Next

		Return Nothing
	End Function

	''' <summary>
	''' Skips the two header chars and collects chars up to the first unescaped field letter, with
	''' "\Q" adding a literal Q; for "3:2PPPPP$$$$C" the prefix is "2".
	''' </summary>
	Private Function getDiagramPrefix(ByVal diagram As String) As String
		Dim prefix As String = ""
		Dim charNext As Boolean = False
		diagram = diagram.Substring(2, diagram.Length - 2)

		For Each diagramPart As Char In diagram
			If diagramPart = "\" Then
				charNext = True
			ElseIf m_barcodeDiagramCharacters.Contains(diagramPart) AndAlso Not charNext Then
				Return prefix
			ElseIf m_barcodeDiagramCharacters.Contains(diagramPart) AndAlso charNext Then
				prefix += diagramPart
				charNext = False
			Else
				prefix += diagramPart
				charNext = False
			End If
		Next

		Return prefix
	End Function

	Private Function getDiagramType(ByVal diagram As String) As BarCodeTypes
		Try
			' A digit such as "3" becomes the enum value 3; anything that cannot convert is
			' reported and read as Item.
			Return CType(diagram.Substring(0, 1), BarCodeTypes)
		Catch ex As Exception
			RaiseEvent SendError("Could not get barcode type, returning type item. " & ex.Message)
			Return BarCodeTypes.Item
		End Try
	End Function

	''' <summary>
	''' A run of one field letter forms one part. It is assigned when the letter changes, a literal
	''' character follows, or the run reaches the barcode's last position. A backslash takes no
	''' position.
	''' </summary>
	Private Function fillOutDiagramParts(ByVal diagram As String, ByVal barcode As String, ByVal bc As IPosBarcode) As IPosBarcode
		' Trace for "3:2PPPPP$$$$C" and barcode "21234519995": "2" is a literal, the P run over
		' positions 1-5 is stored as ItemNo "12345" when $ begins, and the $ run over 6-9 is
		' stored as 19.99 when C begins.
		Dim charNext As Boolean = False
		Dim curPos As Int16 = 0
		Dim currentDiagramPart As String = ""
		Dim currentDiagramPartStartPos As Int16 = 0
		Dim PartEndPos As Int16 = Nothing
		diagram = diagram.Substring(2, diagram.Length - 2)

		For Each diagramPart As Char In diagram
			If diagramPart = "\" Then
				charNext = True
			ElseIf m_barcodeDiagramCharacters.Contains(diagramPart) AndAlso Not charNext Then
				If currentDiagramPart.Length = 0 Then
					currentDiagramPartStartPos = curPos
					currentDiagramPart &= diagramPart
					' A run starting on the barcode's last position is stored at once, since the
					' loop ends before anything could close it.
					If curPos = (barcode.Length - 1) Then bc = assignDiagramPartToBarcode(barcode, currentDiagramPart.Substring(0, 1), currentDiagramPartStartPos, curPos + 1, bc)
				Else
					If currentDiagramPart.Substring(0, 1) = diagramPart Then
						currentDiagramPart &= diagramPart
						If curPos = (barcode.Length - 1) Then bc = assignDiagramPartToBarcode(barcode, currentDiagramPart.Substring(0, 1), currentDiagramPartStartPos, curPos + 1, bc)
					Else
						' The finished run ends at curPos, exclusive, and the new letter's run
						' starts at that same position.
						PartEndPos = curPos
						bc = assignDiagramPartToBarcode(barcode, currentDiagramPart.Substring(0, 1), currentDiagramPartStartPos, PartEndPos, bc)
						currentDiagramPart = diagramPart
						currentDiagramPartStartPos = curPos
						PartEndPos = Nothing
					End If
				End If
			Else
				' An escaped field letter also lands here, so it closes any open run just like a
				' literal.
				If currentDiagramPart.Length > 0 Then bc = assignDiagramPartToBarcode(barcode, currentDiagramPart.Substring(0, 1), currentDiagramPartStartPos, curPos, bc)
				currentDiagramPart = ""
				charNext = False
			End If
			If Not charNext Then curPos += 1
		Next
		Return bc
	End Function

	''' <summary>
	''' startPosition is inclusive and endPosition exclusive. A later run of the same kind
	''' overwrites the earlier value, so with both P and U runs the last one wins.
	''' </summary>
	Private Function assignDiagramPartToBarcode(ByVal barcode As String, ByVal diagramPartCharacter As String, ByVal startPosition As Int16, ByVal endPosition As Int16, ByVal bc As IPosBarcode) As IPosBarcode
		If diagramPartCharacter = "C" Then
		ElseIf diagramPartCharacter = "$" Then
			Dim Price As Decimal? = Nothing
			Try
				' Price digits are in hundredths; on a parse failure the error is reported and
				' Price keeps its earlier value.
				Price = Convert.ToDouble(CDec(barcode.Substring(startPosition, endPosition - startPosition))) * 0.01 'Parse Prices
			Catch ex As Exception
				RaiseEvent SendError("Barcode Price Part of Diagram was invalid. Message: " & ex.Message)
			End Try
			If Price IsNot Nothing Then bc.Price = Price
		ElseIf diagramPartCharacter = "P" Then
			Dim ItemNo As String = barcode.Substring(startPosition, endPosition - startPosition)
			bc.ItemNo = ItemNo
		ElseIf diagramPartCharacter = "U" Then 'UPC(UPC code including Check digit)
			Dim ItemNo As String = barcode.Substring(startPosition, endPosition - startPosition)
			bc.ItemNo = ItemNo
		ElseIf diagramPartCharacter = "Q" Then
			Dim Qty As Decimal? = Nothing
			Try
				' Quantity digits are whole units and are not scaled like the price.
				Qty = CDec(barcode.Substring(startPosition, endPosition - startPosition))
			Catch ex As Exception
				RaiseEvent SendError("Barcode Qty Part of Diagram was invalid. Message: " & ex.Message)
			End Try
			If Qty IsNot Nothing Then bc.Qty = Qty
		ElseIf diagramPartCharacter = "D" Then
			RaiseEvent SendError("Barcode Descriptions are not Yet Supported!")
		End If
		Return bc
	End Function
End Class

Imports System.Data.OleDb
Imports System.Runtime
Imports Microsoft.Win32

<System.Runtime.InteropServices.Guid("056F4C46-0B44-4816-A85D-075CF96B6D1B"), _
System.Runtime.InteropServices.ProgId("ChartvizerOffice.AddinModule")> _
Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region "ADX Add-in Module Members"
    ''' <summary>
    ''' Like the flag above, this starts as False, so the default mode is whatever the code does
    ''' when it is False.
    ''' </summary>
    Dim _languagesModeDE As Boolean

#End Region

#Region "Component Designer generated code"

    ''' <summary>
    ''' Unlike the fields around it, this is plain Dim, not WithEvents. Recordset events therefore
    ''' cannot be caught through Handles on this field. It holds Nothing until a recordset is
    ''' assigned.
    ''' </summary>
    Dim m_rst2 As ADODB.Recordset

    ''' <summary>
    ''' Friend lets any code in this assembly read or replace these ribbon controls, not only this
    ''' class. Because the fields are WithEvents, assigning a new object moves every Handles-bound
    ''' handler from the old object to the new one. Assigning Nothing detaches those handlers, and
    ''' clicks stop reaching them until a control is assigned again.
    ''' </summary>
    Friend WithEvents AdxRibbonButton33 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' A ribbon box only lays out the controls placed in it as one row or one column inside a
    ''' group. It takes no input and raises no click, so all behaviour belongs to the controls it
    ''' holds.
    ''' </summary>
    Friend WithEvents AdxRibbonBox7 As AddinExpress.MSO.ADXRibbonBox
    ''' <summary>
    ''' A split button has a main part that acts on a click and an arrow part that opens its
    ''' drop-down. The Office ribbon allows one menu per split button, so any further menu would
    ''' have to nest inside that one rather than sit beside it.
    ''' </summary>
    Friend WithEvents AdxRibbonSplitButton15 As AddinExpress.MSO.ADXRibbonSplitButton
    ''' <summary>
    ''' A ribbon menu is a container. Clicks arrive on the items inside it, not on the menu itself,
    ''' so code for a menu choice is attached to the item's field.
    ''' </summary>
    Friend WithEvents AdxRibbonMenu17 As AddinExpress.MSO.ADXRibbonMenu
    ''' <summary>
    ''' A ribbon check box keeps a pressed state that flips on every click. The current setting is
    ''' that state, not a count of clicks; for example, two clicks return it to where it started.
    ''' </summary>
    Friend WithEvents AdxRibbonCheckBox11 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonSplitButton16 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu18 As AddinExpress.MSO.ADXRibbonMenu
    ''' <summary>
    ''' Each button is its own field, so it can have its own handler. One handler can also name
    ''' several of these fields in its Handles list. In that case the sender shows which button
    ''' fired, and adding a field to that list extends the shared handler to that button.
    ''' </summary>
    Friend WithEvents AdxRibbonButton34 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton35 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton36 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton37 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton38 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton39 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton17 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu19 As AddinExpress.MSO.ADXRibbonMenu
    ''' <summary>
    ''' These four check boxes are independent. The ribbon does not make them exclusive, so all four
    ''' can be pressed at once unless handler code clears the others when one is set.
    ''' </summary>
    Friend WithEvents AdxRibbonCheckBox12 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonCheckBox13 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonCheckBox14 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonCheckBox15 As AddinExpress.MSO.ADXRibbonCheckBox
    ''' <summary>
    ''' A combo box accepts typed text as well as list choices. Its value can therefore be a string
    ''' that matches no item.
    ''' </summary>
    Friend WithEvents AdxRibbonComboBox1 As AddinExpress.MSO.ADXRibbonComboBox
    Friend WithEvents AdxRibbonGroup11 As AddinExpress.MSO.ADXRibbonGroup
    ''' <summary>
    ''' An edit box delivers its text as a string that can be empty or hold anything typed. Code
    ''' that reads a number from it must cope with "" and with input such as "12a" that does not
    ''' parse.
    ''' </summary>
    Friend WithEvents AdxRibbonEditBox3 As AddinExpress.MSO.ADXRibbonEditBox
    Friend WithEvents AdxRibbonSplitButton26 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu28 As AddinExpress.MSO.ADXRibbonMenu
    ''' <summary>
    ''' A check box placed in a menu still keeps its own pressed state. Opening or closing the menu
    ''' does not change that state.
    ''' </summary>
    Friend WithEvents AdxRibbonCheckBox16 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonBox11 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonButton49 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton50 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton32 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu34 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonBox13 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonSplitButton31 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu33 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton52 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton58 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton59 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton54 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton55 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton57 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton56 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton66 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton60 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton61 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton62 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton63 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton65 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton67 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton68 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton69 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton70 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton71 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton72 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' The main part of a split button and the items of its menu raise separate clicks. A click on
    ''' the main part therefore runs no handler belonging to a menu item, and a menu item's click
    ''' runs none of the main part's.
    ''' </summary>
    Friend WithEvents AdxRibbonSplitButton34 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu36 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton73 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton35 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu37 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton75 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton36 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu38 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton74 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonCheckBox17 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonCheckBox18 As AddinExpress.MSO.ADXRibbonCheckBox
    Friend WithEvents AdxRibbonButton76 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton114 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton13 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton14 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton15 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' Suffixes of neighbouring split buttons and menus need not match. SplitButton3 sits beside
    ''' Menu2 and SplitButton15 beside Menu17, so finding the menu a split button opens means
    ''' following which control each item is placed in, not comparing numbers.
    ''' </summary>
    Friend WithEvents AdxRibbonSplitButton3 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu2 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton16 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton115 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton116 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonBox1 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonButton117 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonEditBox1 As AddinExpress.MSO.ADXRibbonEditBox
    Friend WithEvents AdxRibbonButton118 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton123 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton5 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu4 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton124 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton125 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonBox3 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonSplitButton6 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu5 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton18 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu6 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton19 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu7 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton122 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton126 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton127 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton128 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton20 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu8 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton129 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton130 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton131 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton132 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton133 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton21 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu20 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton22 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu21 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton134 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton135 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton136 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton137 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton138 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton139 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton140 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton141 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton142 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton146 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton147 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton148 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton149 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton150 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton23 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu22 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton143 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton144 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton145 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton151 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton152 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton154 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton153 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton24 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu23 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton155 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton156 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton157 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton160 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton161 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton159 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton162 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton158 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' Five split buttons and five menus alternate from here with no buttons between them. A
    ''' field's place in this list says nothing about where its control appears, so the items these
    ''' menus show can be declared anywhere in the class.
    ''' </summary>
    Friend WithEvents AdxRibbonSplitButton25 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu24 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton29 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu25 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton49 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu26 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton50 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu27 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton51 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu31 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton45 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton46 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton47 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton48 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton77 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton171 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton172 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton163 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton164 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton165 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton166 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton167 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton168 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton169 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton173 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton174 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton175 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' These task pane items are declared separately from the manager below. Item numbers, like the
    ''' ribbon suffixes, do not reflect order.
    ''' </summary>
    Friend WithEvents AdxExcelTaskPanesCollectionItem7 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    ''' <summary>
    ''' These task pane items come from the AddinExpress.XL namespace and so apply to Excel only,
    ''' unlike the AddinExpress.MSO ribbon controls around them. Each item is its own WithEvents
    ''' field, so its events can be handled per pane rather than through one shared handler.
    ''' </summary>
    Friend WithEvents AdxExcelTaskPanesCollectionItem6 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxExcelTaskPanesCollectionItem4 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxExcelTaskPanesCollectionItem5 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxExcelTaskPanesCollectionItem3 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxExcelTaskPanesCollectionItem2 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxExcelTaskPanesCollectionItem1 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxExcelTaskPanesCollectionItem8 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    Friend WithEvents AdxRibbonSplitButton33 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu35 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton53 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton64 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton170 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton176 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' A group shows on the ribbon only once it is placed on a tab, and a control shows only once
    ''' it is placed in a group or menu. Declaring a field alone puts nothing on screen.
    ''' </summary>
    Friend WithEvents AdxRibbonGroup5 As AddinExpress.MSO.ADXRibbonGroup
    Friend WithEvents AdxRibbonButton177 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton178 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton179 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton180 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton181 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton182 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton183 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton52 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu52 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton184 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton185 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton186 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton187 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton188 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton189 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton119 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonBox14 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonButton120 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' Each edit box holds its own text. Code reading EditBox4 sees nothing typed into EditBox1 or
    ''' EditBox3, so any value they share has to be copied between them in code.
    ''' </summary>
    Friend WithEvents AdxRibbonEditBox4 As AddinExpress.MSO.ADXRibbonEditBox
    Friend WithEvents AdxRibbonButton121 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton4 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu3 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton191 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton192 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton53 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu53 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton193 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton194 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' No split button is declared directly before Menu54. A ribbon menu can also stand alone in a
    ''' group or sit inside another menu as a submenu, so not every menu field has a split button of
    ''' its own.
    ''' </summary>
    Friend WithEvents AdxRibbonMenu54 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonSplitButton54 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu55 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton195 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton55 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu56 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton196 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton197 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' A ribbon context menu adds items to a built-in Office context menu, not to this add-in's
    ''' tab.
    ''' </summary>
    Friend WithEvents AdxRibbonContextMenu1 As AddinExpress.MSO.ADXRibbonContextMenu
    ''' <summary>
    ''' A menu separator draws a divider line, optionally with a title, between items of a menu. It
    ''' takes no input and raises no click, so it never reaches a handler.
    ''' </summary>
    Friend WithEvents AdxRibbonMenuSeparator6 As AddinExpress.MSO.ADXRibbonMenuSeparator
    Friend WithEvents AdxRibbonButton198 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' A menu placed inside another menu or a context menu opens as a submenu when the pointer
    ''' rests on it. Its items are then one level deeper than the buttons beside it.
    ''' </summary>
    Friend WithEvents AdxRibbonMenu57 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton190 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' Each context menu is a separate field. Each one can therefore be attached to a different set
    ''' of built-in Office menus, and its buttons can be handled apart from the others' buttons.
    ''' </summary>
    Friend WithEvents AdxRibbonContextMenu2 As AddinExpress.MSO.ADXRibbonContextMenu
    Friend WithEvents AdxRibbonButton199 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton200 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonContextMenu3 As AddinExpress.MSO.ADXRibbonContextMenu
    Friend WithEvents AdxRibbonButton201 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonSplitButton56 As AddinExpress.MSO.ADXRibbonSplitButton
    Friend WithEvents AdxRibbonMenu58 As AddinExpress.MSO.ADXRibbonMenu
    Friend WithEvents AdxRibbonButton202 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton203 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton204 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonButton205 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonGroup15 As AddinExpress.MSO.ADXRibbonGroup
    Friend WithEvents AdxRibbonBox4 As AddinExpress.MSO.ADXRibbonBox
    Friend WithEvents AdxRibbonGroup14 As AddinExpress.MSO.ADXRibbonGroup
    ''' <summary>
    ''' A drop-down allows selection from its list only, unlike the combo box above, which also
    ''' accepts typed text.
    ''' </summary>
    Friend WithEvents AdxRibbonDropDown1 As AddinExpress.MSO.ADXRibbonDropDown
    ''' <summary>
    ''' A ribbon label shows text only. It takes no input and raises no click, so any change to what
    ''' it shows comes from setting its caption in code.
    ''' </summary>
    Friend WithEvents AdxRibbonLabel2 As AddinExpress.MSO.ADXRibbonLabel
    Friend WithEvents AdxRibbonButton206 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonMenuSeparator7 As AddinExpress.MSO.ADXRibbonMenuSeparator
    Friend WithEvents AdxRibbonButton207 As AddinExpress.MSO.ADXRibbonButton
    ''' <summary>
    ''' Item9 is declared apart from items 1 to 8. Field order in a class has no effect at run time,
    ''' so this item behaves like the others regardless of where its field sits.
    ''' </summary>
    Friend WithEvents AdxExcelTaskPanesCollectionItem9 As AddinExpress.XL.ADXExcelTaskPanesCollectionItem
    ''' <summary>
    ''' A second tab, declared after the first. Each tab's groups are separate fields and are not
    ''' nested in the declarations.
    ''' </summary>
    Friend WithEvents AdxRibbonTab2 As AddinExpress.MSO.ADXRibbonTab
    ''' <summary>
    ''' Office draws the groups of a tab in the order they are added to that tab, and field order
    ''' here does not set that order. Declaring Group16 to Group19 in sequence therefore does not
    ''' place them in that sequence.
    ''' </summary>
    Friend WithEvents AdxRibbonGroup16 As AddinExpress.MSO.ADXRibbonGroup
    Friend WithEvents AdxRibbonGroup17 As AddinExpress.MSO.ADXRibbonGroup
    Friend WithEvents AdxRibbonGroup18 As AddinExpress.MSO.ADXRibbonGroup
    Friend WithEvents AdxRibbonGroup19 As AddinExpress.MSO.ADXRibbonGroup
    Friend WithEvents AdxRibbonButton208 As AddinExpress.MSO.ADXRibbonButton
    Friend WithEvents AdxRibbonBox15 As AddinExpress.MSO.ADXRibbonBox
    ''' <summary>
    ''' In the designer pattern, components created with this container as their owner are disposed
    ''' through it together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region

End Class

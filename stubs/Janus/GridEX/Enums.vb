' Stand-in for the Janus WinForms control suite: the enumerations of Janus.Windows.GridEX that the
' program uses. Styling values are kept and change nothing.
Namespace Janus.Windows.GridEX

    ''' <summary>
    ''' Only Sum is declared, unlike Janus, which also offers aggregates such as Count, Average, Min
    ''' and Max. GridEX.GetTotal sums whatever value it is passed.
    ''' </summary>
    Public Enum AggregateFunction
        Sum
    End Enum

    Public Enum BorderStyle
        Flat
        None
    End Enum

    Public Enum ButtonAppearance
        [Default]
        Regular
    End Enum

    Public Enum CardViewGridlines
        Both
        FieldsOnly
    End Enum

    Public Enum ColumnType
        Text
        ImageAndText
        Link
    End Enum

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Enum ConditionOperator
        Equal
        NotEqual
        Contains
        GreaterThan
        LessThan
    End Enum

    Public Enum EditType
        TextBox
        NoEdit
        NumericEdit
    End Enum

    Public Enum FocusStyle
        Solid
    End Enum

    Public Enum GridArea
        Background
        Cell
        ColumnHeader
        FilterRow
    End Enum

    Public Enum GridLines
        Both
        None
        Vertical
    End Enum

    Public Enum GroupRowVisualStyle
        [Default]
        Office2007
        Outlook2003
        OutlookGroup
        UseFormatStyle
    End Enum

    Public Enum HideSelection
        Highlight
        HighlightInactive
    End Enum

    Public Enum HierarchicalMode
        [Default]
        SelfReferencing
    End Enum

    Public Enum InheritableBoolean
        [Default]
        [False]
        [True]
    End Enum

    Public Enum LogicalOperator
        [And]
    End Enum

    Public Enum NewRowEnterKeyBehavior
        AddNewRecord
    End Enum

    Public Enum NewRowPosition
        BottomRow
    End Enum

    Public Enum NumericEditFormatMask
        General
        Currency
        CurrencyAlways
    End Enum

    Public Enum NumericEditNullBehavior
        AllowDBNull
        Zero
    End Enum

    Public Enum Office2007ColorScheme
        [Default]
        Black
        Blue
        Custom
        Managed
        Silver
    End Enum

    Public Enum RowType
        Record
        NewRecord
        TotalRow
    End Enum

    Public Enum SelectionMode
        SingleSelection
        MultipleSelection
        None
    End Enum

    Public Enum TabKeyBehavior
        ColumnNavigation
        ControlNavigation
    End Enum

    Public Enum TextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum TotalRowPosition
        BottomFixed
        TopFixed
    End Enum

    Public Enum TriState
        Empty
        [False]
        [True]
    End Enum

    ''' <summary>
    ''' Only the table layout is ever drawn. GridEX.View is only stored, so CardView and SingleCard
    ''' still show rows, not the cards Janus draws.
    ''' </summary>
    Public Enum View
        TableView
        CardView
        SingleCard
    End Enum

    Public Enum VisualStyle
        Office2003
        Office2007
        Office2010
        OfficeXP
    End Enum

End Namespace

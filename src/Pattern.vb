''' <summary>
''' Holds the program's shared state as public module members, so every form reads and writes one
''' copy. A Module's Sub New acts as its shared constructor, so both pattern tables are filled once,
''' just before the first use of any member here; in the shown code that first use is main assigning
''' MyPath. The grid arrays and DupFlag are declared without bounds and stay Nothing until other
''' code dimensions them. PwdIn links the password dialog to the startup code, which decides from it
''' whether the game runs.
''' </summary>
Module Pattern
    ''' <summary>
    ''' Two-dimensional array with no bounds given, so it is Nothing until a ReDim elsewhere sizes
    ''' it; indexing it before then throws a NullReferenceException.
    ''' </summary>
    Public Num(,) As Integer
    ''' <summary>
    ''' Same unsized two-dimensional shape as Num; nothing in this module gives it bounds or
    ''' contents.
    ''' </summary>
    Public HorizontalGrid(,) As Integer
    ''' <summary>
    ''' Also unsized and unfilled here, like HorizontalGrid, so any sizing depends on code outside
    ''' this module.
    ''' </summary>
    Public Tate(,) As Integer
    ''' <summary>
    ''' The literal 6 makes this an Integer constant, and its value is built into every use at
    ''' compile time.
    ''' </summary>
    Public Const Length = 6
    ''' <summary>
    ''' The As Integer clause applies to both names, so each is an Integer that starts at 0 until
    ''' assigned.
    ''' </summary>
    Public HorizontalSize, VerticalSize As Integer
    ''' <summary>
    ''' VB array bounds are upper indexes, so (4, 41) gives 5 rows by 42 columns, 210 cells; the
    ''' first subscript picks the row and the second the column.
    ''' </summary>
    Public HorizontalPatterns(4, 41) As Integer
    ''' <summary>
    ''' Same 5-by-42 shape as HorizontalPatterns, so one row and column index works for both tables;
    ''' in both tables every non-zero entry lies between 3 and 13.
    ''' </summary>
    Public VerticalPatterns(4, 41) As Integer
    ''' <summary>
    ''' Matches the winmm SND_ASYNC flag, with which PlaySound returns at once while the sound keeps
    ''' playing; it fits the dwFlags argument of the PlaySound declaration in frmPwd.
    ''' </summary>
    Public Const SND_ASYNC As Integer = 1
    ''' <summary>
    ''' Nothing until main sets it to the application folder plus a trailing backslash, so a file
    ''' name can be appended to it directly.
    ''' </summary>
    Public MyPath As String
    ''' <summary>
    ''' One-dimensional and unsized, so it stays Nothing until dimensioned elsewhere.
    ''' </summary>
    Public DupFlag() As Integer
    ''' <summary>
    ''' Result of the password dialog: main sets it to False before showing frmPwd, a matching entry
    ''' sets it to True, and main ends the program if it is still False.
    ''' </summary>
    Public PwdIn As Boolean

    ''' <summary>
    ''' Runs once, before the first access to any member of the module, and fills the two tables row
    ''' by row with literal values; no other member is touched here.
    ''' </summary>
    Sub New()
        ' Row 0 assigns all 42 columns explicitly, zeros included, so the row's contents come from
        ' this line alone; 18 cells are non-zero, e.g. HorizontalPatterns(0, 13) is 13 while
        ' HorizontalPatterns(0, 14) is 0.
        HorizontalPatterns(0, 0) = 0 : HorizontalPatterns(0, 1) = 8 : HorizontalPatterns(0, 2) = 0 : HorizontalPatterns(0, 3) = 0 : HorizontalPatterns(0, 4) = 0 : HorizontalPatterns(0, 5) = 9 : HorizontalPatterns(0, 6) = 8 : HorizontalPatterns(0, 7) = 0 : HorizontalPatterns(0, 8) = 8 : HorizontalPatterns(0, 9) = 0 : HorizontalPatterns(0, 10) = 7 : HorizontalPatterns(0, 11) = 0 : HorizontalPatterns(0, 12) = 0 : HorizontalPatterns(0, 13) = 13 : HorizontalPatterns(0, 14) = 0 : HorizontalPatterns(0, 15) = 6 : HorizontalPatterns(0, 16) = 0 : HorizontalPatterns(0, 17) = 5 : HorizontalPatterns(0, 18) = 10 : HorizontalPatterns(0, 19) = 0 : HorizontalPatterns(0, 20) = 0 : HorizontalPatterns(0, 21) = 0 : HorizontalPatterns(0, 22) = 0 : HorizontalPatterns(0, 23) = 7 : HorizontalPatterns(0, 24) = 5 : HorizontalPatterns(0, 25) = 0 : HorizontalPatterns(0, 26) = 11 : HorizontalPatterns(0, 27) = 0 : HorizontalPatterns(0, 28) = 8 : HorizontalPatterns(0, 29) = 0 : HorizontalPatterns(0, 30) = 0 : HorizontalPatterns(0, 31) = 3 : HorizontalPatterns(0, 32) = 0 : HorizontalPatterns(0, 33) = 7 : HorizontalPatterns(0, 34) = 0 : HorizontalPatterns(0, 35) = 13 : HorizontalPatterns(0, 36) = 11 : HorizontalPatterns(0, 37) = 0 : HorizontalPatterns(0, 38) = 0 : HorizontalPatterns(0, 39) = 0 : HorizontalPatterns(0, 40) = 7 : HorizontalPatterns(0, 41) = 0
        ' Row 1 is the sparsest horizontal row, with 10 non-zero cells, the first being
        ' HorizontalPatterns(1, 2) = 6 and the last HorizontalPatterns(1, 40) = 7.
        HorizontalPatterns(1, 0) = 0 : HorizontalPatterns(1, 1) = 0 : HorizontalPatterns(1, 2) = 6 : HorizontalPatterns(1, 3) = 0 : HorizontalPatterns(1, 4) = 0 : HorizontalPatterns(1, 5) = 0 : HorizontalPatterns(1, 6) = 0 : HorizontalPatterns(1, 7) = 0 : HorizontalPatterns(1, 8) = 0 : HorizontalPatterns(1, 9) = 0 : HorizontalPatterns(1, 10) = 6 : HorizontalPatterns(1, 11) = 0 : HorizontalPatterns(1, 12) = 0 : HorizontalPatterns(1, 13) = 12 : HorizontalPatterns(1, 14) = 0 : HorizontalPatterns(1, 15) = 0 : HorizontalPatterns(1, 16) = 7 : HorizontalPatterns(1, 17) = 0 : HorizontalPatterns(1, 18) = 0 : HorizontalPatterns(1, 19) = 9 : HorizontalPatterns(1, 20) = 0 : HorizontalPatterns(1, 21) = 0 : HorizontalPatterns(1, 22) = 6 : HorizontalPatterns(1, 23) = 0 : HorizontalPatterns(1, 24) = 0 : HorizontalPatterns(1, 25) = 4 : HorizontalPatterns(1, 26) = 0 : HorizontalPatterns(1, 27) = 0 : HorizontalPatterns(1, 28) = 9 : HorizontalPatterns(1, 29) = 0 : HorizontalPatterns(1, 30) = 0 : HorizontalPatterns(1, 31) = 5 : HorizontalPatterns(1, 32) = 0 : HorizontalPatterns(1, 33) = 0 : HorizontalPatterns(1, 34) = 0 : HorizontalPatterns(1, 35) = 0 : HorizontalPatterns(1, 36) = 0 : HorizontalPatterns(1, 37) = 0 : HorizontalPatterns(1, 38) = 0 : HorizontalPatterns(1, 39) = 0 : HorizontalPatterns(1, 40) = 7 : HorizontalPatterns(1, 41) = 0
        ' Row 2 has 14 non-zero cells and is non-zero at both ends: HorizontalPatterns(2, 0) = 6
        ' and HorizontalPatterns(2, 41) = 6.
        HorizontalPatterns(2, 0) = 6 : HorizontalPatterns(2, 1) = 0 : HorizontalPatterns(2, 2) = 0 : HorizontalPatterns(2, 3) = 0 : HorizontalPatterns(2, 4) = 9 : HorizontalPatterns(2, 5) = 0 : HorizontalPatterns(2, 6) = 5 : HorizontalPatterns(2, 7) = 0 : HorizontalPatterns(2, 8) = 0 : HorizontalPatterns(2, 9) = 0 : HorizontalPatterns(2, 10) = 0 : HorizontalPatterns(2, 11) = 12 : HorizontalPatterns(2, 12) = 0 : HorizontalPatterns(2, 13) = 0 : HorizontalPatterns(2, 14) = 0 : HorizontalPatterns(2, 15) = 7 : HorizontalPatterns(2, 16) = 0 : HorizontalPatterns(2, 17) = 3 : HorizontalPatterns(2, 18) = 0 : HorizontalPatterns(2, 19) = 0 : HorizontalPatterns(2, 20) = 9 : HorizontalPatterns(2, 21) = 7 : HorizontalPatterns(2, 22) = 0 : HorizontalPatterns(2, 23) = 0 : HorizontalPatterns(2, 24) = 6 : HorizontalPatterns(2, 25) = 0 : HorizontalPatterns(2, 26) = 9 : HorizontalPatterns(2, 27) = 0 : HorizontalPatterns(2, 28) = 0 : HorizontalPatterns(2, 29) = 0 : HorizontalPatterns(2, 30) = 9 : HorizontalPatterns(2, 31) = 0 : HorizontalPatterns(2, 32) = 0 : HorizontalPatterns(2, 33) = 0 : HorizontalPatterns(2, 34) = 0 : HorizontalPatterns(2, 35) = 10 : HorizontalPatterns(2, 36) = 0 : HorizontalPatterns(2, 37) = 0 : HorizontalPatterns(2, 38) = 8 : HorizontalPatterns(2, 39) = 0 : HorizontalPatterns(2, 40) = 0 : HorizontalPatterns(2, 41) = 6
        ' Row 3 has 18 non-zero cells; its smallest value is HorizontalPatterns(3, 20) = 3 and its
        ' largest HorizontalPatterns(3, 12) = 13.
        HorizontalPatterns(3, 0) = 0 : HorizontalPatterns(3, 1) = 9 : HorizontalPatterns(3, 2) = 12 : HorizontalPatterns(3, 3) = 0 : HorizontalPatterns(3, 4) = 0 : HorizontalPatterns(3, 5) = 0 : HorizontalPatterns(3, 6) = 0 : HorizontalPatterns(3, 7) = 5 : HorizontalPatterns(3, 8) = 7 : HorizontalPatterns(3, 9) = 0 : HorizontalPatterns(3, 10) = 9 : HorizontalPatterns(3, 11) = 0 : HorizontalPatterns(3, 12) = 13 : HorizontalPatterns(3, 13) = 0 : HorizontalPatterns(3, 14) = 6 : HorizontalPatterns(3, 15) = 0 : HorizontalPatterns(3, 16) = 0 : HorizontalPatterns(3, 17) = 0 : HorizontalPatterns(3, 18) = 7 : HorizontalPatterns(3, 19) = 0 : HorizontalPatterns(3, 20) = 3 : HorizontalPatterns(3, 21) = 8 : HorizontalPatterns(3, 22) = 0 : HorizontalPatterns(3, 23) = 12 : HorizontalPatterns(3, 24) = 0 : HorizontalPatterns(3, 25) = 0 : HorizontalPatterns(3, 26) = 0 : HorizontalPatterns(3, 27) = 9 : HorizontalPatterns(3, 28) = 0 : HorizontalPatterns(3, 29) = 7 : HorizontalPatterns(3, 30) = 0 : HorizontalPatterns(3, 31) = 7 : HorizontalPatterns(3, 32) = 0 : HorizontalPatterns(3, 33) = 8 : HorizontalPatterns(3, 34) = 7 : HorizontalPatterns(3, 35) = 0 : HorizontalPatterns(3, 36) = 0 : HorizontalPatterns(3, 37) = 0 : HorizontalPatterns(3, 38) = 0 : HorizontalPatterns(3, 39) = 10 : HorizontalPatterns(3, 40) = 4 : HorizontalPatterns(3, 41) = 0
        ' Row 4, the last row the declared bound allows, has 18 non-zero cells; with the four
        ' lines above, all 210 cells of HorizontalPatterns have been assigned.
        HorizontalPatterns(4, 0) = 0 : HorizontalPatterns(4, 1) = 0 : HorizontalPatterns(4, 2) = 10 : HorizontalPatterns(4, 3) = 11 : HorizontalPatterns(4, 4) = 0 : HorizontalPatterns(4, 5) = 0 : HorizontalPatterns(4, 6) = 5 : HorizontalPatterns(4, 7) = 6 : HorizontalPatterns(4, 8) = 0 : HorizontalPatterns(4, 9) = 0 : HorizontalPatterns(4, 10) = 0 : HorizontalPatterns(4, 11) = 10 : HorizontalPatterns(4, 12) = 0 : HorizontalPatterns(4, 13) = 0 : HorizontalPatterns(4, 14) = 11 : HorizontalPatterns(4, 15) = 0 : HorizontalPatterns(4, 16) = 9 : HorizontalPatterns(4, 17) = 0 : HorizontalPatterns(4, 18) = 10 : HorizontalPatterns(4, 19) = 9 : HorizontalPatterns(4, 20) = 11 : HorizontalPatterns(4, 21) = 7 : HorizontalPatterns(4, 22) = 0 : HorizontalPatterns(4, 23) = 5 : HorizontalPatterns(4, 24) = 0 : HorizontalPatterns(4, 25) = 0 : HorizontalPatterns(4, 26) = 0 : HorizontalPatterns(4, 27) = 0 : HorizontalPatterns(4, 28) = 0 : HorizontalPatterns(4, 29) = 0 : HorizontalPatterns(4, 30) = 6 : HorizontalPatterns(4, 31) = 0 : HorizontalPatterns(4, 32) = 0 : HorizontalPatterns(4, 33) = 0 : HorizontalPatterns(4, 34) = 9 : HorizontalPatterns(4, 35) = 10 : HorizontalPatterns(4, 36) = 0 : HorizontalPatterns(4, 37) = 11 : HorizontalPatterns(4, 38) = 7 : HorizontalPatterns(4, 39) = 4 : HorizontalPatterns(4, 40) = 0 : HorizontalPatterns(4, 41) = 0


        ' VerticalPatterns uses the same layout, one line per row; row 0 has 18 non-zero cells,
        ' starting with VerticalPatterns(0, 0) = 7 and ending with VerticalPatterns(0, 41) = 9.
        VerticalPatterns(0, 0) = 7 : VerticalPatterns(0, 1) = 0 : VerticalPatterns(0, 2) = 4 : VerticalPatterns(0, 3) = 0 : VerticalPatterns(0, 4) = 0 : VerticalPatterns(0, 5) = 6 : VerticalPatterns(0, 6) = 0 : VerticalPatterns(0, 7) = 0 : VerticalPatterns(0, 8) = 8 : VerticalPatterns(0, 9) = 0 : VerticalPatterns(0, 10) = 0 : VerticalPatterns(0, 11) = 4 : VerticalPatterns(0, 12) = 0 : VerticalPatterns(0, 13) = 7 : VerticalPatterns(0, 14) = 0 : VerticalPatterns(0, 15) = 0 : VerticalPatterns(0, 16) = 11 : VerticalPatterns(0, 17) = 7 : VerticalPatterns(0, 18) = 0 : VerticalPatterns(0, 19) = 9 : VerticalPatterns(0, 20) = 0 : VerticalPatterns(0, 21) = 0 : VerticalPatterns(0, 22) = 10 : VerticalPatterns(0, 23) = 0 : VerticalPatterns(0, 24) = 8 : VerticalPatterns(0, 25) = 12 : VerticalPatterns(0, 26) = 0 : VerticalPatterns(0, 27) = 0 : VerticalPatterns(0, 28) = 7 : VerticalPatterns(0, 29) = 0 : VerticalPatterns(0, 30) = 7 : VerticalPatterns(0, 31) = 0 : VerticalPatterns(0, 32) = 0 : VerticalPatterns(0, 33) = 8 : VerticalPatterns(0, 34) = 0 : VerticalPatterns(0, 35) = 0 : VerticalPatterns(0, 36) = 5 : VerticalPatterns(0, 37) = 0 : VerticalPatterns(0, 38) = 0 : VerticalPatterns(0, 39) = 6 : VerticalPatterns(0, 40) = 0 : VerticalPatterns(0, 41) = 9
        ' Row 1 has 10 non-zero cells, grouped around a few columns, e.g. columns 9 to 11 hold 11,
        ' 8 and 5, and columns 40 and 41 hold 10 and 12.
        VerticalPatterns(1, 0) = 0 : VerticalPatterns(1, 1) = 0 : VerticalPatterns(1, 2) = 0 : VerticalPatterns(1, 3) = 0 : VerticalPatterns(1, 4) = 0 : VerticalPatterns(1, 5) = 12 : VerticalPatterns(1, 6) = 0 : VerticalPatterns(1, 7) = 0 : VerticalPatterns(1, 8) = 0 : VerticalPatterns(1, 9) = 11 : VerticalPatterns(1, 10) = 8 : VerticalPatterns(1, 11) = 5 : VerticalPatterns(1, 12) = 0 : VerticalPatterns(1, 13) = 0 : VerticalPatterns(1, 14) = 0 : VerticalPatterns(1, 15) = 0 : VerticalPatterns(1, 16) = 0 : VerticalPatterns(1, 17) = 0 : VerticalPatterns(1, 18) = 0 : VerticalPatterns(1, 19) = 0 : VerticalPatterns(1, 20) = 7 : VerticalPatterns(1, 21) = 9 : VerticalPatterns(1, 22) = 0 : VerticalPatterns(1, 23) = 0 : VerticalPatterns(1, 24) = 0 : VerticalPatterns(1, 25) = 0 : VerticalPatterns(1, 26) = 0 : VerticalPatterns(1, 27) = 0 : VerticalPatterns(1, 28) = 0 : VerticalPatterns(1, 29) = 0 : VerticalPatterns(1, 30) = 0 : VerticalPatterns(1, 31) = 0 : VerticalPatterns(1, 32) = 0 : VerticalPatterns(1, 33) = 8 : VerticalPatterns(1, 34) = 0 : VerticalPatterns(1, 35) = 6 : VerticalPatterns(1, 36) = 0 : VerticalPatterns(1, 37) = 0 : VerticalPatterns(1, 38) = 0 : VerticalPatterns(1, 39) = 0 : VerticalPatterns(1, 40) = 10 : VerticalPatterns(1, 41) = 12
        ' Row 2 has 16 non-zero cells; VerticalPatterns(2, 32) = 13 and VerticalPatterns(2, 38) =
        ' 3 are its largest and smallest values.
        VerticalPatterns(2, 0) = 0 : VerticalPatterns(2, 1) = 8 : VerticalPatterns(2, 2) = 0 : VerticalPatterns(2, 3) = 11 : VerticalPatterns(2, 4) = 4 : VerticalPatterns(2, 5) = 0 : VerticalPatterns(2, 6) = 0 : VerticalPatterns(2, 7) = 0 : VerticalPatterns(2, 8) = 0 : VerticalPatterns(2, 9) = 11 : VerticalPatterns(2, 10) = 0 : VerticalPatterns(2, 11) = 0 : VerticalPatterns(2, 12) = 7 : VerticalPatterns(2, 13) = 0 : VerticalPatterns(2, 14) = 0 : VerticalPatterns(2, 15) = 8 : VerticalPatterns(2, 16) = 0 : VerticalPatterns(2, 17) = 0 : VerticalPatterns(2, 18) = 6 : VerticalPatterns(2, 19) = 0 : VerticalPatterns(2, 20) = 7 : VerticalPatterns(2, 21) = 11 : VerticalPatterns(2, 22) = 0 : VerticalPatterns(2, 23) = 7 : VerticalPatterns(2, 24) = 0 : VerticalPatterns(2, 25) = 0 : VerticalPatterns(2, 26) = 4 : VerticalPatterns(2, 27) = 0 : VerticalPatterns(2, 28) = 0 : VerticalPatterns(2, 29) = 6 : VerticalPatterns(2, 30) = 0 : VerticalPatterns(2, 31) = 0 : VerticalPatterns(2, 32) = 13 : VerticalPatterns(2, 33) = 0 : VerticalPatterns(2, 34) = 0 : VerticalPatterns(2, 35) = 0 : VerticalPatterns(2, 36) = 0 : VerticalPatterns(2, 37) = 8 : VerticalPatterns(2, 38) = 3 : VerticalPatterns(2, 39) = 0 : VerticalPatterns(2, 40) = 11 : VerticalPatterns(2, 41) = 0
        ' Row 3 has 18 non-zero cells, including a run of six in a row from column 18 to column
        ' 23: 10, 10, 7, 7, 10 and 3.
        VerticalPatterns(3, 0) = 0 : VerticalPatterns(3, 1) = 0 : VerticalPatterns(3, 2) = 0 : VerticalPatterns(3, 3) = 8 : VerticalPatterns(3, 4) = 8 : VerticalPatterns(3, 5) = 0 : VerticalPatterns(3, 6) = 0 : VerticalPatterns(3, 7) = 0 : VerticalPatterns(3, 8) = 7 : VerticalPatterns(3, 9) = 0 : VerticalPatterns(3, 10) = 0 : VerticalPatterns(3, 11) = 0 : VerticalPatterns(3, 12) = 5 : VerticalPatterns(3, 13) = 8 : VerticalPatterns(3, 14) = 0 : VerticalPatterns(3, 15) = 0 : VerticalPatterns(3, 16) = 0 : VerticalPatterns(3, 17) = 3 : VerticalPatterns(3, 18) = 10 : VerticalPatterns(3, 19) = 10 : VerticalPatterns(3, 20) = 7 : VerticalPatterns(3, 21) = 7 : VerticalPatterns(3, 22) = 10 : VerticalPatterns(3, 23) = 3 : VerticalPatterns(3, 24) = 6 : VerticalPatterns(3, 25) = 0 : VerticalPatterns(3, 26) = 0 : VerticalPatterns(3, 27) = 0 : VerticalPatterns(3, 28) = 4 : VerticalPatterns(3, 29) = 11 : VerticalPatterns(3, 30) = 0 : VerticalPatterns(3, 31) = 0 : VerticalPatterns(3, 32) = 0 : VerticalPatterns(3, 33) = 11 : VerticalPatterns(3, 34) = 0 : VerticalPatterns(3, 35) = 0 : VerticalPatterns(3, 36) = 0 : VerticalPatterns(3, 37) = 9 : VerticalPatterns(3, 38) = 13 : VerticalPatterns(3, 39) = 0 : VerticalPatterns(3, 40) = 0 : VerticalPatterns(3, 41) = 0
        ' Row 4 has 17 non-zero cells and completes the table, so once this line runs every cell
        ' of both tables holds its final value before any caller reads it.
        VerticalPatterns(4, 0) = 0 : VerticalPatterns(4, 1) = 0 : VerticalPatterns(4, 2) = 0 : VerticalPatterns(4, 3) = 0 : VerticalPatterns(4, 4) = 0 : VerticalPatterns(4, 5) = 8 : VerticalPatterns(4, 6) = 0 : VerticalPatterns(4, 7) = 6 : VerticalPatterns(4, 8) = 5 : VerticalPatterns(4, 9) = 9 : VerticalPatterns(4, 10) = 0 : VerticalPatterns(4, 11) = 0 : VerticalPatterns(4, 12) = 13 : VerticalPatterns(4, 13) = 0 : VerticalPatterns(4, 14) = 12 : VerticalPatterns(4, 15) = 0 : VerticalPatterns(4, 16) = 0 : VerticalPatterns(4, 17) = 9 : VerticalPatterns(4, 18) = 5 : VerticalPatterns(4, 19) = 0 : VerticalPatterns(4, 20) = 3 : VerticalPatterns(4, 21) = 10 : VerticalPatterns(4, 22) = 0 : VerticalPatterns(4, 23) = 7 : VerticalPatterns(4, 24) = 0 : VerticalPatterns(4, 25) = 0 : VerticalPatterns(4, 26) = 0 : VerticalPatterns(4, 27) = 5 : VerticalPatterns(4, 28) = 0 : VerticalPatterns(4, 29) = 0 : VerticalPatterns(4, 30) = 0 : VerticalPatterns(4, 31) = 0 : VerticalPatterns(4, 32) = 13 : VerticalPatterns(4, 33) = 0 : VerticalPatterns(4, 34) = 11 : VerticalPatterns(4, 35) = 0 : VerticalPatterns(4, 36) = 9 : VerticalPatterns(4, 37) = 0 : VerticalPatterns(4, 38) = 4 : VerticalPatterns(4, 39) = 0 : VerticalPatterns(4, 40) = 5 : VerticalPatterns(4, 41) = 0
    End Sub
End Module

Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  一個強型別的資源類別，用於查詢當地語系化的字串等等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  傳回這個類別使用的快取的 ResourceManager 執行個體。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RALSATEC.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  覆寫目前執行緒的 CurrentUICulture 屬性，對象是所有
        '''  使用這個強型別資源類別的資源查閱。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _001101_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("001101_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _001102_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("001102_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _1_122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1_122", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _1_123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1_123", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _1_124() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1_124", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _1_125() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1_125", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property _Select() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Select", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property add_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add-2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property add_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add-21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Add_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add_Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property arrow_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow-left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property arrow_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow-right", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property ASSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ASSS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Bar_Chart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bar Chart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property bg3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bg3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property box_64x64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("box_64x64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property business_64x64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("business_64x64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property buy1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("buy1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Cancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property cancel_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel-button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property car() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("car", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property car1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("car1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property change() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("change", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property check_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check-icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Checked_Shield_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Checked_Shield_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property code() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("code", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property computer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("computer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Delete_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete_Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property document_accept() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("document-accept", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Download", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Edit_Text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit Text", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property ERP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ERP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Fire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property FotoJet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FotoJet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property FotoJet__1_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FotoJet (1)", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property FotoJet__1_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FotoJet (1)1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property FotoJet__1_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FotoJet (1)2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property FotoJet1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FotoJet1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property GarbageEmpty() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GarbageEmpty", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Hide_password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hide password", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Hide_password1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hide password1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property LANTAVIA_LOGO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LANTAVIA-LOGO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property CALVENIALOG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CALVENIALOG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Item_logic_0001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Item_logic_0001", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property L180() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L180", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property L90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property list_bullets() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("list bullets", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property LOGO01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LOGO01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Money2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Money2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property moving_and_packing_icon_set_03_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("moving-and-packing-icon-set-03_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property moving_and_packing_icon_set_03_brown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("moving-and-packing-icon-set-03_brown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property New_Folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("New Folder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Payment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Payment", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property pen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property pen1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pen1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property pen3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pen3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Personnel1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Personnel1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property pick() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pick", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property PortableComputer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PortableComputer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property POS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("POS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property R180() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R180", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property R90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property renew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("renew", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Report() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Report", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Report1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Report1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property SAVER() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAVER", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property SAVER2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAVER2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property SAVER21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAVER21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Search", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Sendnow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sendnow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Shipping0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Shipping0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Shipping4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Shipping4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Shipping5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Shipping5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property SYS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SYS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Sys_Command() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sys-Command", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property system() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("system", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property test() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("test", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property translate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("translate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property Update_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Update_Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property wait() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property WSLOGO123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WSLOGO123", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property ZOOM01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZOOM01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 上一頁() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("上一頁", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 下一頁() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("下一頁", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 下載() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("下載", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 燈() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("燈", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 碧峰封面() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("碧峰封面", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 維修() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("維修", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 退出() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("退出", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 鎖定() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("鎖定", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend ReadOnly Property 香() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("香", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

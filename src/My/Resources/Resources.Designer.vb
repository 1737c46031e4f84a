Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ObmeTec.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public ReadOnly Property B1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("B1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property B2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("B2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Background1000() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Background1000", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BAutoDoor1Closed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BAutoDoor1Closed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BAutoDoor2SemiOpened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BAutoDoor2SemiOpened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BAutoDoor3Opened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BAutoDoor3Opened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BAutoDoor4Unknown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BAutoDoor4Unknown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSemiAutoDoor1Closed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSemiAutoDoor1Closed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSemiAutoDoor2OpenedClosed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSemiAutoDoor2OpenedClosed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSemiAutoDoor2SemiOpened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSemiAutoDoor2SemiOpened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSemiAutoDoor3Opened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSemiAutoDoor3Opened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSemiAutoDoor4Unknown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSemiAutoDoor4Unknown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSwingDoorClosed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSwingDoorClosed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BSwingDoorOpened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSwingDoorOpened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CarLampOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CarLampOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CarLampOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CarLampOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CloseDoorOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CloseDoorOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CloseDoorOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CloseDoorOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DnHallOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DnHallOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DnHallOffBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DnHallOffBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DnHallOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DnHallOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DnHallOnBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DnHallOnBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DnHallOnBig1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DnHallOnBig1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DnHallOnBigL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DnHallOnBigL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property doorreservoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doorreservoff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property doorreservon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doorreservon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property HomingOff2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HomingOff2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property HomingOn2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HomingOn2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LampOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LampOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LampOffBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LampOffBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LampOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LampOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LampOnBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LampOnBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property EvdeLinB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EvdeLinB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property EvdeLinBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EvdeLinBackground", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property OOSOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OOSOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property OOSOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OOSOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property OpenDoorOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenDoorOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property OpenDoorOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenDoorOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ReservationKeyOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReservationKeyOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ReservationKeyOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReservationKeyOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SAutoDoor1Closed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAutoDoor1Closed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SAutoDoor2SemiOpened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAutoDoor2SemiOpened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SAutoDoor3Opened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAutoDoor3Opened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SAutoDoor4Unknown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAutoDoor4Unknown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSemiAutoDoor1Closed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSemiAutoDoor1Closed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSemiAutoDoor2OpenedClosed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSemiAutoDoor2OpenedClosed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSemiAutoDoor2SemiOpened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSemiAutoDoor2SemiOpened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSemiAutoDoor3Opened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSemiAutoDoor3Opened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSemiAutoDoor4Unknown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSemiAutoDoor4Unknown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSwingDoorClosed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSwingDoorClosed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SSwingDoorOpened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSwingDoorOpened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property UpHallOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UpHallOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property UpHallOffBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UpHallOffBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property UpHallOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UpHallOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property UpHallOnBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UpHallOnBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

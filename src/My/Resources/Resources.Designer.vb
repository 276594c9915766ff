Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ValdaTor.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _1408034607_530_540_150_115() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1408034607_530_540_150_115", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1408042755_430_590_50_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1408042755_430_590_50_30", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_05gAezX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_05gAezX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_0ibKApG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_0ibKApG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_0iBZDWj() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_0iBZDWj", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_0JaJqMc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_0JaJqMc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_0Oqz9b3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_0Oqz9b3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_0QobEmO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_0QobEmO", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_1a9tJoW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_1a9tJoW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_1BKdUYg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_1BKdUYg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_1K31c7I() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_1K31c7I", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_1NzHFA5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_1NzHFA5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_1rOy9gg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_1rOy9gg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_1W3ZaBC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_1W3ZaBC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2kaQj6U() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2kaQj6U", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2kKhRBC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2kKhRBC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2lHK7gD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2lHK7gD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2mXnGU3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2mXnGU3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2QMza3A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2QMza3A", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2T0PBLY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2T0PBLY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2umbWQT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2umbWQT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_2YFulm1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_2YFulm1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_30tSnRl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_30tSnRl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_351aG5B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_351aG5B", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3EccxRL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3EccxRL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3GGTb4M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3GGTb4M", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3HiYOjm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3HiYOjm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3IfU2YO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3IfU2YO", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3WGTDCU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3WGTDCU", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3wHrU72() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3wHrU72", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_3xC5lyW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_3xC5lyW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4AkMxlo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4AkMxlo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4btwTzC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4btwTzC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4D6yZBz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4D6yZBz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4k3d8GQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4k3d8GQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4nE2q0W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4nE2q0W", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4OKtIxD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4OKtIxD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4qCjzfG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4qCjzfG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4QIGQHL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4QIGQHL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_4ZyROj2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_4ZyROj2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_531Le87() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_531Le87", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5dUEUYS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5dUEUYS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5dZy0YI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5dZy0YI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5EwLwsQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5EwLwsQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5FMmQq1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5FMmQq1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5gUp3UI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5gUp3UI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5iCChCd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5iCChCd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5IUqupl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5IUqupl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5jr7h0b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5jr7h0b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5JWMp1f() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5JWMp1f", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5kj30GG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5kj30GG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5KqDuXa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5KqDuXa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5NWx7Rk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5NWx7Rk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5oxQlw2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5oxQlw2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5p1ciKE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5p1ciKE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5PeFtEQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5PeFtEQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5ta124A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5ta124A", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5ty510u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5ty510u", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5Y6fXRB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5Y6fXRB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_5ZA2GKb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_5ZA2GKb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_6H3JpD3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_6H3JpD3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_6iZ25Wm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_6iZ25Wm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_6KqoLSW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_6KqoLSW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_6KTE4CL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_6KTE4CL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_6sJynyM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_6sJynyM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7cDTbY5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7cDTbY5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7kSCZM1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7kSCZM1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7LSlyzz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7LSlyzz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7NWearx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7NWearx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7PAzpNT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7PAzpNT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7PxNsBn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7PxNsBn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_7QB750T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_7QB750T", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_89EhK9O() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_89EhK9O", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_8cw3fgy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_8cw3fgy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_8FCoUAk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_8FCoUAk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_8LtoiUL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_8LtoiUL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_8mQu86J() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_8mQu86J", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_8uuu5ud() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_8uuu5ud", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_8YGqnXP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_8YGqnXP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_96TxjqW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_96TxjqW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_97De9i8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_97De9i8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9CczKox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9CczKox", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9DC5HQP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9DC5HQP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9FngXqi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9FngXqi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9ixOrKA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9ixOrKA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9lfTraB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9lfTraB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9LpI0bs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9LpI0bs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9Lt1sTC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9Lt1sTC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9nyWJH5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9nyWJH5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9psEIP1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9psEIP1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_9y48IqF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_9y48IqF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_A0m3Mqf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_A0m3Mqf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_a3QSW9t() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_a3QSW9t", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_a9dP0aX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_a9dP0aX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_AaBkCDR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_AaBkCDR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_AGMx4Gl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_AGMx4Gl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_AiJ7dqo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_AiJ7dqo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_aiW7H6l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_aiW7H6l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ao0mH4R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ao0mH4R", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_AOUlFO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_AOUlFO4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ApBoCqb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ApBoCqb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_auiJplh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_auiJplh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_awZuLNp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_awZuLNp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_AXwNgsL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_AXwNgsL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_AZdB94j() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_AZdB94j", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_b0cHPtf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_b0cHPtf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_B3c1T2Y() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_B3c1T2Y", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_B8hn40b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_B8hn40b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_b9PyGzi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_b9PyGzi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bafsoG0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bafsoG0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bEkLe9L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bEkLe9L", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_BeofopR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_BeofopR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_beSHblC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_beSHblC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_BeZO6ek() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_BeZO6ek", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bJZCJqM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bJZCJqM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_BKPQRu8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_BKPQRu8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_BlswbRe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_BlswbRe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bnJYcG0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bnJYcG0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bNL1N5c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bNL1N5c", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bOMbZCX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bOMbZCX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bOOLY85() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bOOLY85", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_buZnlSa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_buZnlSa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bWhTwcI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bWhTwcI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_BXSLSD6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_BXSLSD6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_byGy6ky() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_byGy6ky", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Byl5eY2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Byl5eY2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_bzK2N7g() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_bzK2N7g", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_C0jct9Z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_C0jct9Z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_C1yWm2g() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_C1yWm2g", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_C25BfLX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_C25BfLX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cA7KYWG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cA7KYWG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Cc9GSKS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Cc9GSKS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cDmFusM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cDmFusM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cepcxLW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cepcxLW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_CfZ1JNA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_CfZ1JNA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_CjKYIsu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_CjKYIsu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_CJmttca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_CJmttca", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Cl0bIsD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Cl0bIsD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Cl0NJjt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Cl0NJjt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cQQewMW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cQQewMW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_CuFQyds() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_CuFQyds", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cUiDbO6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cUiDbO6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cUuwLOz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cUuwLOz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cwtnUf4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cwtnUf4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_CwuEHff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_CwuEHff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cX2PR4S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cX2PR4S", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cya0lys() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cya0lys", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_CYP119M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_CYP119M", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cz8pzDZ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cz8pzDZ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_cZu18X9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_cZu18X9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_d1SBkO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_d1SBkO4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DDNDCRi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DDNDCRi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_default_grey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_default_grey", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_dEQaI19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_dEQaI19", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DfysUOS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DfysUOS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DfZeLmx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DfZeLmx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Dg2Flse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Dg2Flse", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DhMiIil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DhMiIil", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_dIwEzJy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_dIwEzJy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DKInzyB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DKInzyB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Dn1yd3x() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Dn1yd3x", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_dqiQKKY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_dqiQKKY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_drQOxrJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_drQOxrJ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DU1slqj() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DU1slqj", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_DWdlKfi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_DWdlKfi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_dZNM88b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_dZNM88b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_e00eI9Z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_e00eI9Z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_E8gkDoX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_E8gkDoX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_E9G7e4q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_E9G7e4q", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_eAusQuA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_eAusQuA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EBqqM3q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EBqqM3q", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_eF0y9GC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_eF0y9GC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_efCxQ26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_efCxQ26", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_efurx0z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_efurx0z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EhWhDNA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EhWhDNA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EIxi5W7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EIxi5W7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_eKhZ6YM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_eKhZ6YM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EmgMItP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EmgMItP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_eneAHRB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_eneAHRB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EQL6IaR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EQL6IaR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ErwxD48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ErwxD48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Eu6jX6R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Eu6jX6R", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EUNmGsj() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EUNmGsj", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_eUPOTuQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_eUPOTuQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_eYjJtjE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_eYjJtjE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EyPJEEz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EyPJEEz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_EyTokp4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_EyTokp4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FCIbi3O() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FCIbi3O", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fDtBF3o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fDtBF3o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FG94E97() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FG94E97", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fgZZOZ1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fgZZOZ1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fhKIwyQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fhKIwyQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FIarsk3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FIarsk3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fj20Sfs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fj20Sfs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fJLMkMm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fJLMkMm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FLlkLGx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FLlkLGx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fMWnrlO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fMWnrlO", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_foNbXzr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_foNbXzr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FOS8ixB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FOS8ixB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FrbtTTB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FrbtTTB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_FSN1trP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_FSN1trP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_fymRC4Z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_fymRC4Z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_g1P1phP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_g1P1phP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_g43jmLP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_g43jmLP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_G89Ldu4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_G89Ldu4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_g9ZCT5L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_g9ZCT5L", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_gd3juh1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_gd3juh1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_GDEPseG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_GDEPseG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_gDZ8wks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_gDZ8wks", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_gDZlIUl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_gDZlIUl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_GiriWHg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_GiriWHg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Gk2mS5X() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Gk2mS5X", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Gm8gxml() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Gm8gxml", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_GMCGIWX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_GMCGIWX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_gOaxE80() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_gOaxE80", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_GQWmoxe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_GQWmoxe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_gRSnWD6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_gRSnWD6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_gWMa7Ge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_gWMa7Ge", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_h1GZUIM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_h1GZUIM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_H3stDec() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_H3stDec", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_H8SJHIb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_H8SJHIb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HBnfi32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HBnfi32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hDJbQ2b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hDJbQ2b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hDuAItS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hDuAItS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HEHak8S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HEHak8S", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_heURUFd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_heURUFd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hhuWudI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hhuWudI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hJhE8kx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hJhE8kx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HknODNl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HknODNl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HlL3Zyy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HlL3Zyy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HLRgJ24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HLRgJ24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hR3NiYO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hR3NiYO", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hTDRms7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hTDRms7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HtpbR5L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HtpbR5L", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_HUAfIB1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_HUAfIB1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hwFswpp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hwFswpp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hwnRQFi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hwnRQFi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hxteagi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hxteagi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_hZOjJ9G() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_hZOjJ9G", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_i54psnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_i54psnu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_I6fr13w() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_I6fr13w", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_iA7yKEA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_iA7yKEA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ialejFb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ialejFb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ialzKZG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ialzKZG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IbrtK4C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IbrtK4C", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Ic3WTeu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Ic3WTeu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ieCxJjn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ieCxJjn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IHdTl9P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IHdTl9P", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IlL25en() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IlL25en", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ImYAj5e() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ImYAj5e", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IngTCnG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IngTCnG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_iODFHst() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_iODFHst", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IPRHXZ7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IPRHXZ7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IQco0uJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IQco0uJ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_isl69MG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_isl69MG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ISuI1tS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ISuI1tS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ItUDU6f() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ItUDU6f", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IUAIgJi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IUAIgJi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_IxKNY66() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_IxKNY66", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_j06crAp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_j06crAp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_J2EKLk8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_J2EKLk8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_J4cHLEF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_J4cHLEF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_j8Uw2qM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_j8Uw2qM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JcFjocH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JcFjocH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JE6r6zk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JE6r6zk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JEZWbI4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JEZWbI4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JgNm2j5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JgNm2j5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jhq6Hhr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jhq6Hhr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jK2S4ms() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jK2S4ms", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jmrsE0F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jmrsE0F", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jo3qaFq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jo3qaFq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JPUwtJr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JPUwtJr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jsqOLs8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jsqOLs8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JTwspQG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JTwspQG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jWU4UrI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jWU4UrI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jWz9J7j() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jWz9J7j", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jyOZwSf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jyOZwSf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jYSSktw() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jYSSktw", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_jZJ0tNd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_jZJ0tNd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_JzpLHXa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_JzpLHXa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_K00ltpn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_K00ltpn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_k1Ib9ft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_k1Ib9ft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_k1RPZH7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_k1RPZH7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_K3iGerA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_K3iGerA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_k3xNm04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_k3xNm04", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_K6DMUYE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_K6DMUYE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kaT7p5o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kaT7p5o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kB5riOG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kB5riOG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kbXPacW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kbXPacW", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kckP3Qn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kckP3Qn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kIPttrS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kIPttrS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Kiswxjz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Kiswxjz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kj8QNDx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kj8QNDx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kKlT1RA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kKlT1RA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kRQXEcQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kRQXEcQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ktkTqPR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ktkTqPR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_kwB46js() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_kwB46js", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_KYHCYjI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_KYHCYjI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_l0Eoik4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_l0Eoik4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_L3xkohE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_L3xkohE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_l4FqRO0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_l4FqRO0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_l7AOfWI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_l7AOfWI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lAhAnFR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lAhAnFR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_LeK4WHa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_LeK4WHa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_LfFinXh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_LfFinXh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lGpRri9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lGpRri9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_LjOwclT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_LjOwclT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lMdKRK4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lMdKRK4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lngWhps() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lngWhps", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lO55dLZ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lO55dLZ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_LpckQ4b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_LpckQ4b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lTkbIyY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lTkbIyY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ltsdC1g() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ltsdC1g", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_LwXkuLN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_LwXkuLN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_lX7M8q9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_lX7M8q9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_LZeWCqb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_LZeWCqb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mAbwTrb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mAbwTrb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Mb4L96t() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Mb4L96t", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mHShwPn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mHShwPn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MkEYb8d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MkEYb8d", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mL5zhbc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mL5zhbc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mNTJIuU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mNTJIuU", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MoEuKD0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MoEuKD0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MOluhiu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MOluhiu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mrEgG99() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mrEgG99", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MRJtQk3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MRJtQk3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mtncaCe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mtncaCe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_mu5fak0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_mu5fak0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MWnfpHB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MWnfpHB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MyjZhsA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MyjZhsA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MZ2RQIc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MZ2RQIc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_MZaCzab() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_MZaCzab", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_N2Lo2BD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_N2Lo2BD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_N74nXAl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_N74nXAl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NfKKaRi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NfKKaRi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_nFO0PzD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_nFO0PzD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NgEhlFf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NgEhlFf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NguhUWt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NguhUWt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NmSXiNd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NmSXiNd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NOFpNUF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NOFpNUF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_np9hl0h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_np9hl0h", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NPPA27g() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NPPA27g", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Nqgzxax() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Nqgzxax", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NtZA26r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NtZA26r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_nxodFP2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_nxodFP2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_NYJyQzf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_NYJyQzf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_o05zlSi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_o05zlSi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_o2mDq08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_o2mDq08", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_o38sXwr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_o38sXwr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_O9PRGFk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_O9PRGFk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_oA7Ae2Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_oA7Ae2Q", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_OAJWqKp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_OAJWqKp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Odaligh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Odaligh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ogGWTIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ogGWTIn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_OHh0qhT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_OHh0qhT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_OkaL1Ba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_OkaL1Ba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_oLFFM7i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_oLFFM7i", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_oLszYm0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_oLszYm0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_otayiPz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_otayiPz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_oTJkFWC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_oTJkFWC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Ou01HQr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Ou01HQr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_oUCoQiY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_oUCoQiY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Ouyy71X() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Ouyy71X", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_OWAXNsB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_OWAXNsB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_owrKDje() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_owrKDje", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_OZU77TS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_OZU77TS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_P16g5lm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_P16g5lm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_p5fHLYK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_p5fHLYK", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_P8dp4G3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_P8dp4G3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pbCNTCa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pbCNTCa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pbel0R6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pbel0R6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PEdEpKN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PEdEpKN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PEdnxwH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PEdnxwH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pEIWL1Y() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pEIWL1Y", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pgJMCHp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pgJMCHp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pi3x8HH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pi3x8HH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PJbHaoY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PJbHaoY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pKemMa9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pKemMa9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PL8HCs6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PL8HCs6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PlhwEuX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PlhwEuX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_plUeut8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_plUeut8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PM35wGY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PM35wGY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PMBlGQt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PMBlGQt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PNeK3Cq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PNeK3Cq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PQdYXlL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PQdYXlL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PsmBAfx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PsmBAfx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pTN2IOu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pTN2IOu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Pwz01AG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Pwz01AG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Px578km() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Px578km", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pXLYhrc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pXLYhrc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_pZJXuUf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_pZJXuUf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_PzNAupY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_PzNAupY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_q17YJfp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_q17YJfp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Q2eOLXw() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Q2eOLXw", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_QbnXuZi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_QbnXuZi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Qfz6DDs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Qfz6DDs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_QHA6o7Z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_QHA6o7Z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_qlygJ6F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_qlygJ6F", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_qp86Kwt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_qp86Kwt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_qR1mhum() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_qR1mhum", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_qt4LKit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_qt4LKit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_qXu5Chw() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_qXu5Chw", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_qYsNlaP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_qYsNlaP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_R6aMqbE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_R6aMqbE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_R9LIAlM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_R9LIAlM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Re3Fucn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Re3Fucn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_rIyWH4T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_rIyWH4T", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RJlrlCo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RJlrlCo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_rkIhSFu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_rkIhSFu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RKu30ox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RKu30ox", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_rliFXYx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_rliFXYx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_roJ9jrH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_roJ9jrH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RomlyrN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RomlyrN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_rPL7ef6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_rPL7ef6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RQDDxmG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RQDDxmG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RqiJRPf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RqiJRPf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_rtFhm9q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_rtFhm9q", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RWI3XuI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RWI3XuI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RWO6Hhl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RWO6Hhl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_RxI40Yn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_RxI40Yn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_rzOPM10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_rzOPM10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_S01eP9t() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_S01eP9t", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_s1schTq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_s1schTq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_sGK1DW8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_sGK1DW8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Sh2e0xH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Sh2e0xH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_si29ATu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_si29ATu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_sIqDPC9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_sIqDPC9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_SLDynwt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_SLDynwt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_sqBQ6gc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_sqBQ6gc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_sQdPyPT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_sQdPyPT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_sR6f37c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_sR6f37c", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_SSkuKa0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_SSkuKa0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_swt2PYh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_swt2PYh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_SYb6ocs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_SYb6ocs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_SzwtJuq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_SzwtJuq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_T2d3i05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_T2d3i05", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_T5t7RCO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_T5t7RCO", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_T6Nh7b5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_T6Nh7b5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_T891ftN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_T891ftN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_T8IciBE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_T8IciBE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ta26yiI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ta26yiI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TaQpXja() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TaQpXja", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_tATcGch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_tATcGch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TCcH1xK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TCcH1xK", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_tCjzBUu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_tCjzBUu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TCLGMM6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TCLGMM6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TH9j5AE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TH9j5AE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_THab0Dk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_THab0Dk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TltlDwF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TltlDwF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_tPL79Bd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_tPL79Bd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TqAnbeB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TqAnbeB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TQMDOLu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TQMDOLu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Tr0oHSh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Tr0oHSh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TRRqUZ0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TRRqUZ0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TT2rRK1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TT2rRK1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TtNgF7D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TtNgF7D", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_tuEuSaT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_tuEuSaT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TXSMHq3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TXSMHq3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_TyQ4mzM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_TyQ4mzM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_tzfJw5L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_tzfJw5L", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_u2yF1hI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_u2yF1hI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_U2ZQWPs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_U2ZQWPs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_u4PQ64h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_u4PQ64h", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_U68ltkh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_U68ltkh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_U7pxKmH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_U7pxKmH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ue6gbY1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ue6gbY1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_uFfh2yr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_uFfh2yr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ufoT7nH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ufoT7nH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Uh26q1N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Uh26q1N", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_uItYbeA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_uItYbeA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ujMRWz0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ujMRWz0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_UM9TXmq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_UM9TXmq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_UnO6chG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_UnO6chG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_uPf3wyd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_uPf3wyd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_urQhS3r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_urQhS3r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Uw5MrnB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Uw5MrnB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_UwBNkgk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_UwBNkgk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_w2ZZR91() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_w2ZZR91", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_w6f4m9E() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_w6f4m9E", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_W6l40e0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_W6l40e0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_w7jm2pN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_w7jm2pN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wAM5IYl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wAM5IYl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wChUi23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wChUi23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wCinLdR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wCinLdR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wCNNkwY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wCNNkwY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wczOw5W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wczOw5W", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wEhIWqA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wEhIWqA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wf8pLjT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wf8pLjT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wfrL6y3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wfrL6y3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wH6x9yk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wH6x9yk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wHTUW2r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wHTUW2r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wi6afcP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wi6afcP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wKaRNAx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wKaRNAx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Wla7N6p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Wla7N6p", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Wn1dFKA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Wn1dFKA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_WNZ63Rm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_WNZ63Rm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Wplq55p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Wplq55p", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Wqwaz0Z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Wqwaz0Z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Ww8gNOX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Ww8gNOX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wWpnC3N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wWpnC3N", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wXE4aLN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wXE4aLN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_wXxM5ha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_wXxM5ha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_x096LlP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_x096LlP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_X3IwL8p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_X3IwL8p", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_x7kIMw2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_x7kIMw2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xc4xOAF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xc4xOAF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XCegTXF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XCegTXF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xCtw1Ex() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xCtw1Ex", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XDukU9H() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XDukU9H", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xEnyse8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xEnyse8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xHNaSiY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xHNaSiY", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XinDDsD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XinDDsD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xKamMt0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xKamMt0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XKWSSok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XKWSSok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XkYqZaQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XkYqZaQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Xn6GA4W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Xn6GA4W", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XpApXQA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XpApXQA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XPLuCyQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XPLuCyQ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XpzobTP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XpzobTP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XqRoISA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XqRoISA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Xrexxt5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Xrexxt5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XrsLUf3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XrsLUf3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XRUhRNe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XRUhRNe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xTLTdsR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xTLTdsR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_xwNlwuZ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_xwNlwuZ", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XXpIePK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XXpIePK", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_XxpxpkH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_XxpxpkH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Xyg3kPk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Xyg3kPk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Xyud34Z() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Xyud34Z", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_y0S8Tl8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_y0S8Tl8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Y2aINtn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Y2aINtn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_y7qsz28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_y7qsz28", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_YBSgHJe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_YBSgHJe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yD3iuRE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yD3iuRE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_YGz5HBG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_YGz5HBG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yIbIEfb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yIbIEfb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_YJlYZ9s() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_YJlYZ9s", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Yk30xu7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Yk30xu7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ylYUGMc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ylYUGMc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ynhHLXx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ynhHLXx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yOPwjhK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yOPwjhK", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_YPMGNxz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_YPMGNxz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yqdjJMp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yqdjJMp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yqG9aru() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yqG9aru", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yqlaDJo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yqlaDJo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yS9x9r1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yS9x9r1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yTmJU3G() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yTmJU3G", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yWDYGZr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yWDYGZr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_yXKn2Bm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_yXKn2Bm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_YZUjW4x() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_YZUjW4x", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_z0Jqn1o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_z0Jqn1o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Z0LDkZD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Z0LDkZD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Z3EjURk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Z3EjURk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_Z53NHUF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_Z53NHUF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_z5g8Tro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_z5g8Tro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_z89cXJB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_z89cXJB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zachCQB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zachCQB", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ZBoZuzR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ZBoZuzR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zcGb0hG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zcGb0hG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zhF4kl3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zhF4kl3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zhm82NH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zhm82NH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ZiBhRZ4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ZiBhRZ4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ZK7BEo3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ZK7BEo3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zKErqSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zKErqSS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zLfaXUj() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zLfaXUj", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zPx7h3T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zPx7h3T", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zQFjU14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zQFjU14", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_ZxYxoXx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_ZxYxoXx", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_zZuBS8T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card_zZuBS8T", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace

Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BrinoDex.Resources", GetType(Resources).Assembly)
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
        
        Public ReadOnly Property _Nothing() As String
            Get
                Return ResourceManager.GetString("_Nothing", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Order() As String
            Get
                Return ResourceManager.GetString("_Order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Sent_to_Supplier_old_order() As String
            Get
                Return ResourceManager.GetString("_Sent_to_Supplier_old_order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property A_Bill_Of_Material_article_con() As String
            Get
                Return ResourceManager.GetString("A_Bill_Of_Material_article_con", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Activated() As String
            Get
                Return ResourceManager.GetString("Activated", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property An_Offer_or_External_Offer_can() As String
            Get
                Return ResourceManager.GetString("An_Offer_or_External_Offer_can", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Bill_Of_Material_Article_can_n() As String
            Get
                Return ResourceManager.GetString("Bill_Of_Material_Article_can_n", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Canceled() As String
            Get
                Return ResourceManager.GetString("Canceled", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cancelled() As String
            Get
                Return ResourceManager.GetString("Cancelled", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cancelled_at_colli() As String
            Get
                Return ResourceManager.GetString("Cancelled_at_colli", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cancelled_at_incoming_goods() As String
            Get
                Return ResourceManager.GetString("Cancelled_at_incoming_goods", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cancelled_at_Shipment() As String
            Get
                Return ResourceManager.GetString("Cancelled_at_Shipment", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cancelled_from_Purchase() As String
            Get
                Return ResourceManager.GetString("Cancelled_from_Purchase", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cancelled_from_Reservation() As String
            Get
                Return ResourceManager.GetString("Cancelled_from_Reservation", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Comment() As String
            Get
                Return ResourceManager.GetString("Comment", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Complete_Delivered() As String
            Get
                Return ResourceManager.GetString("Complete_Delivered", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Create_new_offer_or_order() As String
            Get
                Return ResourceManager.GetString("Create_new_offer_or_order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Created_on_new_line() As String
            Get
                Return ResourceManager.GetString("Created_on_new_line", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Cyclic_Invoice() As String
            Get
                Return ResourceManager.GetString("Cyclic_Invoice", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Delivered() As String
            Get
                Return ResourceManager.GetString("Delivered", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Delivery_address_and_invoice_a() As String
            Get
                Return ResourceManager.GetString("Delivery_address_and_invoice_a", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property DeliveryDate() As String
            Get
                Return ResourceManager.GetString("DeliveryDate", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Direct_Credit() As String
            Get
                Return ResourceManager.GetString("Direct_Credit", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Direct_Invoice() As String
            Get
                Return ResourceManager.GetString("Direct_Invoice", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Direct_To_Credit() As String
            Get
                Return ResourceManager.GetString("Direct_To_Credit", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Direct_To_Invoice() As String
            Get
                Return ResourceManager.GetString("Direct_To_Invoice", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Driver() As String
            Get
                Return ResourceManager.GetString("Driver", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property End_date_has_passed() As String
            Get
                Return ResourceManager.GetString("End_date_has_passed", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property End_of_data() As String
            Get
                Return ResourceManager.GetString("End_of_data", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property External_Offer() As String
            Get
                Return ResourceManager.GetString("External_Offer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property External_Order() As String
            Get
                Return ResourceManager.GetString("External_Order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property ExternalOffer() As String
            Get
                Return ResourceManager.GetString("ExternalOffer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Finished() As String
            Get
                Return ResourceManager.GetString("Finished", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Internal_handled_1() As String
            Get
                Return ResourceManager.GetString("Internal_handled_1", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Internal_handled_2() As String
            Get
                Return ResourceManager.GetString("Internal_handled_2", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Internal_handled_3() As String
            Get
                Return ResourceManager.GetString("Internal_handled_3", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Internal_Order() As String
            Get
                Return ResourceManager.GetString("Internal_Order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Internal_to_ERP() As String
            Get
                Return ResourceManager.GetString("Internal_to_ERP", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Invoiced() As String
            Get
                Return ResourceManager.GetString("Invoiced", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Is_Active_Periodic_Invoice() As String
            Get
                Return ResourceManager.GetString("Is_Active_Periodic_Invoice", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Is_Ended_Periodic_Invoice() As String
            Get
                Return ResourceManager.GetString("Is_Ended_Periodic_Invoice", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Is_Task() As String
            Get
                Return ResourceManager.GetString("Is_Task", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Item_is_created_Task() As String
            Get
                Return ResourceManager.GetString("Item_is_created_Task", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Item_is_finished_Task() As String
            Get
                Return ResourceManager.GetString("Item_is_finished_Task", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Item_is_Task() As String
            Get
                Return ResourceManager.GetString("Item_is_Task", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Keep_Or_Cancel_Request() As String
            Get
                Return ResourceManager.GetString("Keep_Or_Cancel_Request", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Keep_Or_Cancel_Request_Sent() As String
            Get
                Return ResourceManager.GetString("Keep_Or_Cancel_Request_Sent", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Keep_order_to_supplier() As String
            Get
                Return ResourceManager.GetString("Keep_order_to_supplier", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property LicencePlateTrailer() As String
            Get
                Return ResourceManager.GetString("LicencePlateTrailer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Make_sure_the_supplier_isn_t_i() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_supplier_isn_t_i", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Manual_Added_To_Picked() As String
            Get
                Return ResourceManager.GetString("Manual_Added_To_Picked", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Moved_to_other_line() As String
            Get
                Return ResourceManager.GetString("Moved_to_other_line", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property New_order() As String
            Get
                Return ResourceManager.GetString("New_order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_assignment_due_to_startup_S() As String
            Get
                Return ResourceManager.GetString("No_assignment_due_to_startup_S", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_assignment_due_to_startup_S0() As String
            Get
                Return ResourceManager.GetString("No_assignment_due_to_startup_S0", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_assignment_due_to_startup_S1() As String
            Get
                Return ResourceManager.GetString("No_assignment_due_to_startup_S1", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_brand_selected() As String
            Get
                Return ResourceManager.GetString("No_brand_selected", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_category_selected() As String
            Get
                Return ResourceManager.GetString("No_category_selected", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_correct_dates() As String
            Get
                Return ResourceManager.GetString("No_correct_dates", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_customer_selected() As String
            Get
                Return ResourceManager.GetString("No_customer_selected", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_delivery_address_selected() As String
            Get
                Return ResourceManager.GetString("No_delivery_address_selected", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_more_records() As String
            Get
                Return ResourceManager.GetString("No_more_records", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_offers_can_be_activated() As String
            Get
                Return ResourceManager.GetString("No_offers_can_be_activated", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_ordernumber_selected() As String
            Get
                Return ResourceManager.GetString("No_ordernumber_selected", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_relation_selected() As String
            Get
                Return ResourceManager.GetString("No_relation_selected", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property No_target() As String
            Get
                Return ResourceManager.GetString("No_target", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Not_found_in_warehouse() As String
            Get
                Return ResourceManager.GetString("Not_found_in_warehouse", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Offer() As String
            Get
                Return ResourceManager.GetString("Offer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Offer_can_not_be_activated() As String
            Get
                Return ResourceManager.GetString("Offer_can_not_be_activated", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Only_new_orders_can_be_activat() As String
            Get
                Return ResourceManager.GetString("Only_new_orders_can_be_activat", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Only_new_orders_can_be_annulat() As String
            Get
                Return ResourceManager.GetString("Only_new_orders_can_be_annulat", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Order_has_wrong_status_for_act() As String
            Get
                Return ResourceManager.GetString("Order_has_wrong_status_for_act", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Order_has_wrong_status_for_ann() As String
            Get
                Return ResourceManager.GetString("Order_has_wrong_status_for_ann", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Order_range_not_defined_in_the() As String
            Get
                Return ResourceManager.GetString("Order_range_not_defined_in_the", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Order_Range_Too_Long_Maximum_2() As String
            Get
                Return ResourceManager.GetString("Order_Range_Too_Long_Maximum_2", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Order_Range_Too_Long_Take_rang() As String
            Get
                Return ResourceManager.GetString("Order_Range_Too_Long_Take_rang", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Ordered() As String
            Get
                Return ResourceManager.GetString("Ordered", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Ordered_at_supplier() As String
            Get
                Return ResourceManager.GetString("Ordered_at_supplier", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Orderline_handled_by_external_() As String
            Get
                Return ResourceManager.GetString("Orderline_handled_by_external_", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Orderline_is_intercompany() As String
            Get
                Return ResourceManager.GetString("Orderline_is_intercompany", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Orderline_transferred_to_inter() As String
            Get
                Return ResourceManager.GetString("Orderline_transferred_to_inter", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Periodic_Invoice() As String
            Get
                Return ResourceManager.GetString("Periodic_Invoice", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Picked_in_warehouse() As String
            Get
                Return ResourceManager.GetString("Picked_in_warehouse", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PickupDate() As String
            Get
                Return ResourceManager.GetString("PickupDate", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Please_check_paramaters_ORDPAR() As String
            Get
                Return ResourceManager.GetString("Please_check_paramaters_ORDPAR", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Product_not_deliverable() As String
            Get
                Return ResourceManager.GetString("Product_not_deliverable", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Product_not_deliverable_and_re() As String
            Get
                Return ResourceManager.GetString("Product_not_deliverable_and_re", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Purchase_Order() As String
            Get
                Return ResourceManager.GetString("Purchase_Order", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property RemDeliveryNote() As String
            Get
                Return ResourceManager.GetString("RemDeliveryNote", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Reserved_in_warehouse() As String
            Get
                Return ResourceManager.GetString("Reserved_in_warehouse", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Select_a_customer() As String
            Get
                Return ResourceManager.GetString("Select_a_customer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Select_an_ordernumber() As String
            Get
                Return ResourceManager.GetString("Select_an_ordernumber", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Select_category() As String
            Get
                Return ResourceManager.GetString("Select_category", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Select_delivery_address() As String
            Get
                Return ResourceManager.GetString("Select_delivery_address", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Select_same_addresses() As String
            Get
                Return ResourceManager.GetString("Select_same_addresses", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Sent_to_Supplier() As String
            Get
                Return ResourceManager.GetString("Sent_to_Supplier", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Shipped() As String
            Get
                Return ResourceManager.GetString("Shipped", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Startup_90() As String
            Get
                Return ResourceManager.GetString("Startup_90", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Supplier_is_already_member_of_() As String
            Get
                Return ResourceManager.GetString("Supplier_is_already_member_of_", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Surcharge() As String
            Get
                Return ResourceManager.GetString("Surcharge", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Third_Party() As String
            Get
                Return ResourceManager.GetString("Third_Party", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property ThirdParty1() As String
            Get
                Return ResourceManager.GetString("ThirdParty1", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property To_Cancel() As String
            Get
                Return ResourceManager.GetString("To_Cancel", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Transferred_to_WMS() As String
            Get
                Return ResourceManager.GetString("Transferred_to_WMS", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Transpoter() As String
            Get
                Return ResourceManager.GetString("Transpoter", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Undefined() As String
            Get
                Return ResourceManager.GetString("Undefined", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Work_in_process() As String
            Get
                Return ResourceManager.GetString("Work_in_process", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

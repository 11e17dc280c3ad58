' Holds the codes for two message families, each made of an opcode base with masks and a set of
' message codes, plus record structures that reuse the device-state, error-log and neuron-model
' enums from the interop namespace. Nothing here executes; the values take meaning only where
' other code builds or decodes messages.
Option Explicit On
Option Strict On

Imports Evrilor.LNS.Interop

Module modDefinitions
#Region "LNS Network Interface Management"
    ''' <summary>
    ''' &amp;H80S is a Short literal widened to this Integer constant, giving the value 128.
    ''' </summary>
    Public Const NV_update As Integer = &H80S 'Send
#End Region

#Region "Message Code Constants"
    Public Enum ND_msg_code As Short
        ND_query_status = 1
        ND_proxy = 2
        ND_clear_status = 3
        ND_query_xcvr = 4
        ND_query_status_extended = 5
    End Enum
#End Region

#Region "Enum Message Offset"
    ''' <summary>
    ''' Base &amp;H50 fills the high nibble and ND_opcode_mask the low one, so &amp;H50 Or
    ''' ND_query_status is &amp;H51, and &amp;H51 And ND_opcode_mask gives back 1.
    ''' </summary>
    Public Enum ND_msg_offset As Short
        ND_opcode_base = &H50S
        ND_opcode_mask = &HFS
        ND_resp_mask = &HF0S
        ND_resp_success = &H30S
        ND_resp_failed = &H10S
    End Enum
#End Region

#Region "Structure Variables"
    Public Structure ND_query_status_response
        Dim xmit_errors As Integer
        Dim transaction_timeouts As Integer
        Dim rcv_transaction_full As Integer
        Dim lost_msgs As Integer
        Dim missed_msgs As Integer
        Dim reset_cause As Byte
        ''' <summary>
        ''' A new structure leaves node_state at 0, which is not an LnsConstDeviceStates member,
        ''' while error_log defaults to nrnErrorLogNoError and model_number to lnsNeuronModel3150.
        ''' </summary>
        Dim node_state As LnsConstDeviceStates
        Dim version_number As Byte
        Dim error_log As ConstErrorLog
        Dim model_number As LnsConstNeuronModels
    End Structure
#End Region

#Region "Message Code Constants"

    Public Enum NM_msg_code As Short
        NM_query_id = 1
        NM_respond_to_query = 2
        NM_update_domain = 3
        NM_leave_domain = 4
        NM_update_key = 5
        NM_update_addr = 6
        NM_query_addr = 7
        NM_query_nv_cnfg = 8
        NM_update_group_addr = 9
        NM_query_domain = 10
        NM_update_nv_cnfg = 11
        NM_set_node_mode = 12
        NM_read_memory = 13
        NM_write_memory = 14
        NM_checksum_recalc = 15
        NM_install = 16
        ''' <summary>
        ''' This member shares 16 with NM_install, so the two compare equal and a name lookup on 16
        ''' may return either.
        ''' </summary>
        NM_wink = 16    'Legacy support
        NM_memory_refresh = 17
        NM_query_SNVT = 18
        NM_nv_fetch = 19
        NM_service_pin = 31
    End Enum
#End Region

#Region "Enum Message Offset"
    ''' <summary>
    ''' The mask &amp;H1F keeps five bits, so NM_service_pin at 31 is the largest code it can hold.
    ''' NM_resp_failed is 0, so matching it means comparing the masked value with zero rather than
    ''' testing for a set bit.
    ''' </summary>
    Public Enum NM_msg_offset As Short
        NM_opcode_base = &H60S
        NM_opcode_mask = &H1FS
        NM_resp_mask = &HE0S
        NM_resp_success = &H20S
        NM_resp_failed = &H0S
    End Enum
#End Region

#Region "NM_SET_NODE_MODE enumeration"
    Public Enum NM_mode As Short
        ABSOLUTE = 0
        READ_ONLY_RELATIVE = 1
        CONFIG_RELATIVE = 2
        STATS_RELATIVE = 3
    End Enum
#End Region

#Region "Structure Variables"
    Public Structure NM_read_only_data_struct
        Dim neuron_id As String ' 6 bytes
        Dim model_num As LnsConstNeuronModels ' 1 byte
        Dim minor_model_num As Byte ' 1 byte
        Dim nv_fixed_struct As Integer ' unused 4 bytes
        Dim read_write_protect As Boolean '1 bit
        ''' <summary>
        ''' Fifteen bits give 0 to 32767, which is exactly the non-negative range of Short.
        ''' </summary>
        Dim nv_count As Short '15 bits 
        Dim snvt_struct As Integer ' unused 4 bytes
        Dim id_string As String ' 8 bytes (LON type)

        'Flags for Bitfields (b3 to b0)
        Dim NV_processing_off As Boolean '1 bit (b3)
        Dim two_domains As Boolean '1 bit
        Dim explicit_addr As Boolean '1 bit
        Dim address_count As Short '12 bits

        'Byte 1 flags (b0 to b7)
        Dim receive_trans_count As Byte  '4 bits (b0 to b3)
        Dim app_buf_out_size As Byte '1 bit (b4)
        Dim app_buf_in_size As Byte '1 bit
        Dim net_buf_out_size As Byte '1 bit
        Dim net_buf_in_size As Byte '1 bit (b7)

        'Byte 2 Flags
        Dim net_buf_out_priority_count As Byte '3 bits (b0 to b2)
        Dim app_buf_out_priority_count As Byte '3 bits
        Dim app_buf_out_count As Byte '1 bit (b5)
        Dim app_buf_in_count As Byte '1 bit (b6)
        Dim net_buf_out_count As Byte '1 bit
        Dim net_buf_in_count As Byte '1 bit

        'Byte 3 Flags
        Dim tx_by_address As Boolean ' 1 bit (b0)
        Dim idempotent_duplicate As Boolean ' 1 bit (b1)
        Dim read_write_protect_2 As Boolean ' 1 bit (b2)
        Dim custom_mac As Boolean ' 1 bit (b3)
        Dim alias_count As Short '12 bits
        Dim msg_tag_count As Short '12 bits
        Dim has_ecs_flag As Boolean ' 1 bit (b0)
        Dim prt_count As Byte ' 6 bits
    End Structure
#End Region
End Module

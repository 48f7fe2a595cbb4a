Public Class Enums
	''' <summary>
	''' Members get implicit values from 0 in listed order, so inserting or reordering shifts every
	''' later value.
	''' </summary>
	Enum FolderAction
		change_options '(owner only)'
		disable_viewer_info
		edit_contents
		enable_viewer_info
		invite_editor
		invite_viewer
		invite_viewer_no_comment
		relinquish_membership '(editor, viewer and viewer no comment only)'
		unmount '(owner only)'
		unshare '(owner only)'
		leave_a_copy
		create_link
		set_access_inheritance '(owner only)'
	End Enum
	Enum FileAction
		disable_viewer_info
		edit_contents
		enable_viewer_info
		invite_viewer
		invite_viewer_no_comment
		''' <summary>
		''' invite_editor is 5 here but 4 in FolderAction, so convert between these enums by name,
		''' not integer value.
		''' </summary>
		invite_editor
		unshare '(editors only)'
		relinquish_membership '(editor and viewer only)'
		create_link
	End Enum
	Enum AccessLevel
		owner
		editor
		viewer
		viewer_no_comment
	End Enum
	Enum LinkAudience
		''' <summary>
		''' Brackets escape the keyword Public so this member can be named public.
		''' </summary>
		[public] 'public does not support the team audience option'
		team
		no_one
	End Enum
	Enum AclUpdatePolicy
		owner
		editors
	End Enum
	Enum MemberPolicy
		anyone
		team
	End Enum
	Enum SharedLinkPolicy
		anyone
		team
		members
	End Enum
	Enum ViewerInfoPolicy
		enabled
		disabled
	End Enum
	Enum PermissionDeniedReason
		user_not_same_team_as_owner
		user_not_allowed_by_owner
		target_is_indirect_member
		target_is_owner
		target_is_self
		target_not_active
		folder_is_limited_team_folder
		owner_not_on_team
		permission_denied
		restricted_by_team
		user_account_type
		user_not_on_team
		folder_is_inside_shared_folder
		restricted_by_parent_folder
		insufficient_plan
	End Enum
End Class

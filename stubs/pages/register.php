<!DOCTYPE html>
<!-- Stand-in page: what the item bank's register page posts to the program on load. -->
<html><head><title>register</title></head><body>
<h3>Register: photo</h3>
<form name="applicationForm"><input type="hidden" id="photo"><input type="submit" name="submitB"><input type="button" name="updateB"></form>
<script>
chrome.webview.postMessage("register#H4sIAAAAAAAAAx2LMRLCIBAAv8ITgGjlHywcO8/ihLvASA4G0BQZ/q5Js7PF7ga1swGUFg+4Mht7tuCJWe9MKLPR07QBZ+n9lf6igSUmYBewNupa3eNCTV1pVbe8oFzGgG+k9R3Fn+DjDBSs/via1epRQu5ZlYSOQk6e6nMPxg+uvT4ZjAAAAA==#0#setPhoto");
</script>
</body></html>
